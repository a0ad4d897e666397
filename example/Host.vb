''' <summary>
''' Example host: does the part of the ERP's main menu after log-in (the session values) and
''' opens the commission statement. ERP_DSN, ERP_ACCESS, ERP_BRANCH and ERP_LIMITDAYS come from
''' the environment; the defaults reach the local PostgreSQL stand-in.
''' </summary>
Public Module Host
    Sub Main()
        LogIn()
        Application.Run(New OEComm2Stat)
    End Sub

    Public Sub LogIn()
        dsnCompType = "ODBC"
        dsnCompStr = Setting("ERP_DSN", "Driver={PostgreSQL Unicode};Server=localhost;Port=5432;Database=erp;Uid=erp;Pwd=erp;")
        sUserId = Environment.UserName
        sAccess = Setting("ERP_ACCESS", "1111111")
        sBranCode = CInt(Setting("ERP_BRANCH", "1"))
        sReportLimitDays = CInt(Setting("ERP_LIMITDAYS", "0"))
        sCompName = "Example Trading Co."
        scompnameprint = sCompName
        sMenudesc = "Contractor Commission Statement"
        sFormpara = ""
        sYearTag = ""
        sDtQuery = "yyyy-MM-dd"
        sDtFormatMMM = "dd/MMM/yyyy"
        sDTDefaultFMT = "dd/MM/yyyy"
        mdatefm = New Date(Today.Year, Today.Month, 1)
        mdateto = Today
        dtbranches = getdata(dsnCompType, dsnCompStr, "select brancode, brandesc from branches order by brancode")
        snoofbranches = dtbranches.Rows.Count
        sComponentPath = IO.Path.GetDirectoryName(GetType(OEComm2Stat).Assembly.Location)
        sStartupPath = Application.StartupPath
        IO.Directory.CreateDirectory(IO.Path.Combine(sStartupPath, "parameters"))
    End Sub

    Private Function Setting(ByVal name As String, ByVal defaultValue As String) As String
        Return If(Environ(name) <> "", Environ(name), defaultValue)
    End Function
End Module
