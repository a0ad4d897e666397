Imports System.IO

''' <summary>
''' Checks the print, export and double-click paths of a statement that lists the sample lines of
''' all branches. Shown opens the form, checks every branch and presses Show, so three lines are
''' listed before each test acts. Modals catches the windows each action opens: the report viewer,
''' the save dialog, the no-data messages and the voucher message.
''' </summary>
Public Class OutputTests
    Private Function Shown() As OEComm2Stat
        Dim f = Open(Vouchers)
        Press(f, "BranAll")
        ShowReport(f)
        Return f
    End Function

    <Fact>
    Public Sub PrintShowsTheStatementOfTheListedLines()
        Dim f = Shown()
        ' The one modal is the report window, known by its caption and closed by the timer. The
        ' page is then rebuilt by calling the form's private HTML method.
        Assert.Equal({"Report"}, Modals(Sub() Press(f, "cmdPrnt")))
        Dim page = Html(f)
        Assert.Contains("<h1>Example Trading Co.", page)
        Assert.Contains("For the Period : " & Format(Ctl(f, "datefm").Value, "dd/MM/yyyy") & " - " & Format(Today, "dd/MM/yyyy"), page)
        For Each cell In {"1001", "1002", "Alpha, Ltd", "Kim", "Steel", "-1.000"}
            Assert.Contains(">" & cell & "</td>", page)
        Next
        For Each total In {"tqty", "tamount", "tcommamnt", "tcommamnt2"}
            Assert.Contains(">" & Ctl(f, total).Text & "</td>", page)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheHeaderAndEveryLineToTheChosenFile()
        Dim f = Shown()
        Dim target = Path.Combine(sStartupPath, "out.xls")
        Dim proposed As String = ""
        ' The save dialog must propose the form's own name. Its file name box is then pointed at
        ' the temporary folder before Save is clicked.
        Modals(Sub() Press(f, "ExportToExcelToolStripMenuItem"),
               Sub(dialog)
                   Dim name = dialog.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".xls"))
                   proposed = name.Text
                   name.Text = target
                   dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
               End Sub)
        Assert.Equal("OEComm2Stat.xls", proposed)
        Dim lines = File.ReadAllLines(target)
        Assert.Equal(4, lines.Length)
        Assert.StartsWith("brancode,vochdate,vochtype,vochno,prtyname,", lines(0))
        Assert.StartsWith("2,", lines(3))
        Assert.Contains(",SRT,1002,Beta,S002,Sue,K002,Kim,I1,Cement,Acme,-1.000,", lines(3))
        ' The comma in the account name forces that field into quotes.
        Assert.Contains(",""Alpha, Ltd"",", lines(1))
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintAndExportWithNoLinesSayThereIsNoData()
        Dim f = Open(Vouchers)
        Assert.Equal({"Data not exist for selected criteria"}, Modals(Sub() Press(f, "cmdPrnt")))
        Assert.Equal({"No Data Exist to Export!"}, Modals(Sub() Press(f, "ExportToExcelToolStripMenuItem")))
        f.Close()
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheSourceVoucherOfTheLine()
        Dim f = Shown()
        ' Column 4 of the third listed line, the branch 2 return, must name that voucher.
        Assert.Equal({"Source voucher: branch 2, type SRT, number 1002"}, Modals(Sub() DoubleClick(Ctl(f, "DataGridView1"), 4, 2)))
        f.Close()
    End Sub
End Class
