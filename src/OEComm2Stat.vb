' Lists sales lines that carry a contractor commission for a date range, with filters for branch,
' voucher type, party, salesperson, item, brand and contractor, shown in a grid with totals. Load
' fills the branch and voucher-type lists and restores the last date range saved to the parameters
' folder. Show saves the dates, checks the report day limit, builds one SQL string from the
' filters and binds the result to DataGridView1 with four totals. Print, Export and double-click
' all read from that grid, so they only have rows to use after a successful Show. Print turns the
' grid and the totals into an HTML page shown in a modal ShowHTMLRpt.
Imports System.ComponentModel
Imports System.Text
Imports System.IO

Public Class OEComm2Stat
    Dim ActiInit As Integer = 0
    Dim misErrors As VariantType
    Dim mQuery As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Each flag is read from one character of sAccess on load, where "1" grants it; only AlowPrnt
    ''' changes the form here, by showing or hiding cmdPrnt.
    ''' </summary>
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean

    Dim dtTable As DataTable
    Dim AlowExport As Boolean
    Dim AlowEmail As Boolean

    ''' <summary>
    ''' Enter on a TextBox, ComboBox or DateTimePicker becomes a Tab, so the user moves through the
    ''' filters with Enter. Returning True stops any further handling of that key. The match is on
    ''' the exact type name, so a control of a derived type, such as MaskedTextBox, keeps its normal
    ''' Enter behaviour.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim KeyPressed As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case KeyPressed
            Case Keys.Enter
                Dim activeCntl = Me.ActiveControl.GetType.Name.Trim
                Select Case activeCntl.ToUpper
                    Case NameOf(TextBox).ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                    Case NameOf(ComboBox).ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                    Case NameOf(DateTimePicker).ToUpper
                        SendKeys.Send("{tab}")
                        Return True
                End Select
        End Select
        ' Any other key, and Enter on any other control, goes through the normal form handling.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Load sets the title, rights and date range, then fills both check lists. It needs the shared
    ''' values (sAccess, dtbranches, sBranCode, snoofbranches and the paths) to be set before the
    ''' form is shown.
    ''' </summary>
    Private Sub OEComm2Stat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim AssemblyName, AppVerStr As String
        Dim dtb As DataTable
        AppVerStr = ""

        AssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        AssemblyName = AssemblyName + ".dll"

        ' The version comes from this assembly's DLL in sComponentPath; if that file is not there,
        ' the title shows "Ver." with nothing after it.
        If IO.File.Exists(sComponentPath + "\" + AssemblyName) Then
            Dim myFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(sComponentPath + "\" + AssemblyName)
            AppVerStr = myFileVersionInfo.FileVersion.ToString
        End If

        Me.Text = sMenudesc + " @ " + sCompName + " (" + sUserId + ") Ver. " + AppVerStr

        Me.Tag = sFormpara
        ' Positions 1 to 4 and 6 to 7 of sAccess are read, and position 5 is not looked at. A
        ' string shorter than a position gives an empty Mid result, so that right stays False.
        AlowAdd = IIf(Mid(sAccess, 1, 1) = "1", True, False)
        AlowEdt = IIf(Mid(sAccess, 2, 1) = "1", True, False)
        AlowDel = IIf(Mid(sAccess, 3, 1) = "1", True, False)
        AlowPrnt = IIf(Mid(sAccess, 4, 1) = "1", True, False)

        AlowExport = IIf(Mid(sAccess, 6, 1) = "1", True, False)
        AlowEmail = IIf(Mid(sAccess, 7, 1) = "1", True, False)

        cmdPrnt.Visible = AlowPrnt
        cmdPrnt.Enabled = True

        ' A missing or unreadable date file, or text that CDate cannot parse, is skipped, and
        ' mdatefm or mdateto keeps the value it had before. The files hold dates written by Show
        ' in the sDtQuery format.
        On Error Resume Next
        If File.Exists(sStartupPath + "\parameters\datefm.txt") Then
            mdatefm = CDate(File.ReadAllText(sStartupPath + "\parameters\datefm.txt"))
        End If
        If File.Exists(sStartupPath + "\parameters\dateto.txt") Then
            mdateto = CDate(File.ReadAllText(sStartupPath + "\parameters\dateto.txt"))
        End If
        On Error GoTo 0

        datefm.Value = mdatefm
        dateto.Value = mdateto

        BranchList.Enabled = True
        BranchList.Items.Clear()
        dtb = dtbranches
        ' Items are added in the same order as dtbranches rows, so index i in the list is row i.
        ' That is why SetItemCheckState(i) checks the matching row's branch.
        For i = 0 To dtb.Rows.Count - 1
            BranchList.Items.Add(dtb.Rows(i).Item("brancode") & " - " & dtb.Rows(i).Item("brandesc"))
            If dtb.Rows(i).Item("brancode") = sBranCode Then
                BranchList.SetItemCheckState(i, CheckState.Checked)
            End If
        Next
        ' With one branch the list and its two buttons are hidden, but the home branch stays
        ' checked, so Show still gets a branch code.
        BranchList.Visible = If(snoofbranches > 1, True, False)
        BranAll.Visible = If(snoofbranches > 1, True, False)
        BranDefault.Visible = If(snoofbranches > 1, True, False)

        vochtypelist.Enabled = True
        vochtypelist.Items.Clear()
        ' Show uses the first three characters of each item, trimmed, as the voucher code, so a
        ' new item must start with its code and " - ".
        vochtypelist.Items.Add("SOR - Sales Orders")
        vochtypelist.Items.Add("SQT - Sales Quotes")
        vochtypelist.Items.Add("DC - Delivery Challan")
        vochtypelist.Items.Add("CSL - Cash Sales")
        vochtypelist.Items.Add("SLS - Sales")
        vochtypelist.Items.Add("SRT - Sales Returns")
        vochtypelist.Visible = True
        vochtypeAll.Visible = True
        vochtypeNone.Visible = True

    End Sub

    ''' <summary>
    ''' The value HelpShow returns replaces the box text. F2 in the box does the same as the button
    ''' next to it, here and for the other four lookup fields.
    ''' </summary>
    Private Sub h_itemcdfm_Click(sender As Object, e As EventArgs) Handles h_itemcdfm.Click
        itemcdfm.Text = HelpShow("itemcode", Name, itemcdfm.Text, "itemcode", sBranCode, "")
        itemcdfm.Focus()
    End Sub
    Private Sub itemcdfm_KeyDown(sender As Object, e As KeyEventArgs) Handles itemcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            itemcdfm.Text = HelpShow("itemcode", Name, itemcdfm.Text, "itemcode", sBranCode, "")
            itemcdfm.Focus()
        End If
    End Sub

    Private Sub h_brandcdfm_Click(sender As Object, e As EventArgs) Handles h_brandcdfm.Click
        brandcdfm.Text = HelpShow("itembrand", Name, brandcdfm.Text, "brandcode", sBranCode, "")
        brandcdfm.Focus()
    End Sub
    Private Sub brandcdfm_KeyDown(sender As Object, e As KeyEventArgs) Handles brandcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            brandcdfm.Text = HelpShow("itembrand", Name, brandcdfm.Text, "brandcode", sBranCode, "")
            brandcdfm.Focus()
        End If
    End Sub
    Private Sub h_acctcdfm_Click(sender As Object, e As EventArgs) Handles h_acctcdfm.Click
        ' Only this lookup button disables Print; Print comes back only when a later Show fills
        ' the grid with rows.
        cmdPrnt.Enabled = False
        acctcdfm.Text = HelpShow("acctcode", Name, acctcdfm.Text, "acctcode", sBranCode, "")
        acctcdfm.Focus()
    End Sub
    Private Sub acctcdfm_KeyDown(sender As Object, e As KeyEventArgs) Handles acctcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            acctcdfm.Text = HelpShow("acctcode", Name, acctcdfm.Text, "acctcode", sBranCode, "")
            acctcdfm.Focus()
        End If
    End Sub
    Private Sub h_spercdfm_Click(sender As Object, e As EventArgs) Handles h_spercdfm.Click
        ' The salesperson lookup passes "acctcode" as its fourth argument, the same as the account
        ' and contractor lookups.
        spercdfm.Text = HelpShow("spercode", Name, spercdfm.Text, "acctcode", sBranCode, "")
        spercdfm.Focus()
    End Sub
    Private Sub spercdfm_KeyDown(sender As Object, e As KeyEventArgs) Handles spercdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            spercdfm.Text = HelpShow("spercode", Name, spercdfm.Text, "acctcode", sBranCode, "")
            spercdfm.Focus()
        End If
    End Sub
    Private Sub h_commcode2_Click(sender As Object, e As EventArgs) Handles h_commcode2.Click
        commcode2.Text = HelpShow("acctcode", Name, commcode2.Text, "acctcode", sBranCode, "")
        commcode2.Focus()
    End Sub
    Private Sub commcode2_KeyDown(sender As Object, e As KeyEventArgs) Handles commcode2.KeyDown
        If e.KeyCode = Keys.F2 Then
            commcode2.Text = HelpShow("acctcode", Name, commcode2.Text, "acctcode", sBranCode, "")
            commcode2.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Show runs in this order: save dates, apply the day limit, read branches and voucher types,
    ''' build the query, bind the grid, set widths and totals. Any early Exit Sub leaves the grid
    ''' and totals from the last run in place, except the empty-result branch, which clears them.
    ''' </summary>
    Private Sub cmdShowReport_Click(sender As Object, e As EventArgs) Handles cmdShowReport.Click
        Dim dtb As DataTable
        Dim rptlimday As Integer
        Dim branchItem As Object
        Dim vochtypets As String
        Dim vochtypeItem As Object
        mdatefm = datefm.Value
        mdateto = dateto.Value

        On Error Resume Next
        ' The dates are saved before they are checked, so a range rejected by the day limit is
        ' still restored on the next Load.
        IO.File.WriteAllText(sStartupPath + "\parameters\datefm.txt", Format(mdatefm, sDtQuery))
        IO.File.WriteAllText(sStartupPath + "\parameters\dateto.txt", Format(mdateto, sDtQuery))
        On Error GoTo 0

        ' A limit of 0 means no limit. Otherwise rptlimday counts the days from the from-date to
        ' today, inclusive. With a limit of 90 and a from-date 100 days back, rptlimday is 101.
        ' The range is then reset to today-89, the earliest from-date that passes, through 30 days
        ' later, and the user must press Show again.
        If Not sReportLimitDays = 0 Then
            ' Math.Abs also counts a from-date in the future. A from-date 5 days ahead gives
            ' DateDiff -5, so rptlimday is 6.
            rptlimday = Math.Abs(DateDiff(DateInterval.Day, mdatefm, Now())) + 1
            If rptlimday > sReportLimitDays Then
                mdatefm = Now.AddDays((sReportLimitDays - 1) * -1)
                mdateto = mdatefm.AddDays(30)
                MsgBox("Please dont use date beyond { " + Format(mdatefm, sDtFormatMMM) + " } ")
                datefm.Value = mdatefm
                dateto.Value = mdateto
                Exit Sub
            End If
        End If

        ' The code before " - " of each checked item is taken, and it goes unquoted into the IN
        ' list. An item "3 - Main" gives 3, and "12 - North" gives 12.
        sbranlist = ""
        For Each branchItem In BranchList.CheckedItems
            ' A comma goes in before each code except the first. Branches 1 and 3 give "1,3".
            If Len(Trim(sbranlist)) <> 0 Then sbranlist = sbranlist + ","
            sbranlist = sbranlist + Split(branchItem.ToString, " - ")(0)
        Next
        ' With no branch checked, the query is not run and the grid keeps what it showed before.
        If Len(Trim(sbranlist)) <= 0 Then
            MsgBox("Invalid Branch Selection!")
            Exit Sub
        End If

        vochtypets = ""
        For Each vochtypeItem In vochtypelist.CheckedItems
            If Len(Trim(vochtypets)) <> 0 Then vochtypets = vochtypets + ","
            ' "DC - Delivery Challan" gives "DC " after Left and UCase, then 'DC' after Trim. With
            ' SOR and DC checked, the list is 'SOR','DC'.
            vochtypets = vochtypets + "'" + Trim(Strings.Left(UCase(vochtypeItem.ToString), 3)) + "'"
        Next vochtypeItem

        misErrors = VariantType.Empty
        If misErrors > 0 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' Every amount column uses abs(x)*drcrsign*-1, so the sign comes only from drcrsign. A qty
        ' of 5 or -5 with drcrsign -1 shows 5, and with drcrsign 1 shows -5. isnull turns missing
        ' amounts into 0 first.
        mQuery = "select b.brancode,b.vochdate,b.vochtype,b.vochno,"
        mQuery = mQuery + "c.acctdesc as PrtyName,"
        mQuery = mQuery + "a.spercode as SperCode,e.acctdesc as SperName,"
        mQuery = mQuery + "a.commcode2 as ContractorCode,g.acctdesc as ContractorName,"
        mQuery = mQuery + "b.itemcode,d.itemdesc,f.branddesc,"
        mQuery = mQuery + "abs(b.qty)*b.drcrsign*-1 as qty,"
        mQuery = mQuery + "b.rate,"
        mQuery = mQuery + "abs(b.amount)*b.drcrsign*-1 as amount,"
        mQuery = mQuery + "b.discpct,"
        mQuery = mQuery + "abs(isnull(b.discamnt,0))*b.drcrsign*-1 as discamnt,"
        mQuery = mQuery + "b.staxpct,"
        mQuery = mQuery + "abs(isnull(b.staxamnt,0))*b.drcrsign *-1 as staxamnt,"
        mQuery = mQuery + "abs(isnull(b.commamnt2,0))*b.drcrsign*-1 as commamnt2,"
        mQuery = mQuery + "abs(isnull(b.netamnt,0))*b.drcrsign*-1 as netamnt,"
        mQuery = mQuery + "b.commpct,"
        mQuery = mQuery + "abs(isnull(b.commamnt,0))*b.drcrsign*-1 as commamnt "
        ' Each table except icitembrands gets sYearTag added to its name, so the same query reads
        ' whichever year's tables that suffix picks. The joins are nested in brackets, one per
        ' left join.
        mQuery = mQuery + "from ((((((ictran" + sYearTag + " b "
        mQuery = mQuery + "left join glmast" + sYearTag + " a on a.brancode=b.brancode and a.vochtype=b.vochtype and a.vochno=b.vochno) "
        mQuery = mQuery + "left join glaccts" + sYearTag + " c on c.brancode=a.brancode and c.acctcode=a.corrcode) "
        mQuery = mQuery + "left join icitems" + sYearTag + " d on d.itemcode=b.itemcode) "
        mQuery = mQuery + "left join glaccts" + sYearTag + " e on e.brancode=a.brancode and e.acctcode=a.spercode) "
        mQuery = mQuery + "left join icitembrands f on f.brandcode=b.brandcode) "
        mQuery = mQuery + "left join glaccts" + sYearTag + " g on g.brancode=a.brancode and g.acctcode=a.commcode2) "
        ' A header with a null iscancel, or a value of 0 or less, counts as not cancelled. The
        ' tests on columns of a in this WHERE drop any line with no glmast header, even though the
        ' join is a left join.
        mQuery = mQuery + "where (a.iscancel is null or a.iscancel<=0) "
        ' Header types are limited to CSL, SLS, SRT and CSR, and the header is joined on
        ' b.vochtype. So checking only SOR, SQT or DC returns no rows, and CSR lines appear only
        ' when no type is checked.
        mQuery = mQuery + "and (a.vochtype in('CSL','SLS','SRT','CSR')) "

        ' BETWEEN includes both ends, so vouchers dated on the from-date or the to-date are both
        ' listed.
        mQuery = mQuery + "and a.vochdate between '" + Format(mdatefm, sDtQuery) + "' and '" + Format(mdateto, sDtQuery) + "' "

        ' A header is kept if it has a non-zero commamnt2 or a non-blank commcode2. A null
        ' commamnt2 with a blank commcode2 drops it.
        mQuery = mQuery + "and ( (a.commamnt2 is not null and a.commamnt2<>0) or (a.commcode2 is not null and len(ltrim(rtrim(a.commcode2)))>0) ) "

        If Len(Trim(sbranlist)) > 0 Then
            mQuery = mQuery + "and b.brancode in(" + sbranlist + ") "
        End If
        ' With no voucher type checked, vochtypets is empty and no type filter is added beyond the
        ' fixed list above.
        If Len(Trim(vochtypets)) > 0 Then
            mQuery = mQuery + "and b.vochtype in(" + vochtypets + ") "
        End If

        ' Each text filter uses the same value for both ends of BETWEEN, which makes it an exact
        ' match. Single quotes in the text are doubled so they stay inside the SQL literal: O'Neil
        ' becomes 'O''Neil'.
        If Len(Trim(acctcdfm.Text)) <> 0 Then
            mQuery = mQuery + "and (a.corrcode between '" + Replace(acctcdfm.Text, "'", "''") + "' and '" + Replace(acctcdfm.Text, "'", "''") + "') "
        End If
        If Len(Trim(spercdfm.Text)) <> 0 Then
            mQuery = mQuery + "and (a.spercode is not null and a.spercode between '" + Replace(spercdfm.Text, "'", "''") + "' and '" + Replace(spercdfm.Text, "'", "''") + "') "
        End If
        If Len(Trim(itemcdfm.Text)) <> 0 Then
            mQuery = mQuery + "and (b.itemcode between '" + Replace(itemcdfm.Text, "'", "''") + "' and '" + Replace(itemcdfm.Text, "'", "''") + "') "
        End If
        ' Val reads the leading number of the box, so "12abc" filters brand 12. A blank box or one
        ' that does not start with a digit gives 0, which means no brand filter.
        If Not Val(brandcdfm.Text) = 0 Then
            mQuery = mQuery & "and (f.brandcode between " & Val(brandcdfm.Text) & " and " & Val(brandcdfm.Text) & ") "
        End If

        If Len(Trim(commcode2.Text)) <> 0 Then
            mQuery = mQuery + "and (a.commcode2 is not null and a.commcode2 between '" + Replace(commcode2.Text, "'", "''") + "' and '" + Replace(commcode2.Text, "'", "''") + "') "
        End If

        ' The rows are sorted by branch, date, voucher number, party and item.
        mQuery = mQuery + "order by b.brancode,b.vochdate,b.vochno,a.corrcode,b.itemcode "

        ' getdata runs the query against the company database picked by dsnCompType and
        ' dsnCompStr.
        dtb = getdata(dsnCompType, dsnCompStr, mQuery)
        Cursor = Cursors.Default

        ' On an empty result the grid and the total boxes are cleared, so Print finds no lines.
        If Not dtb.Rows.Count > 0 Then
            DataGridView1.DataSource = Nothing
            tqty.Text = ""
            tamount.Text = ""
            tcommamnt.Text = ""
            tcommamnt2.Text = ""
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        ' The grid binds to the table's DefaultView, so its rows are the query rows in the order
        ' of the SQL.
        DataGridView1.DataSource = dtb.DefaultView
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        With DataGridView1
            ' These names must match the query aliases, in lower case as PostgreSQL returns them
            ' (the lookup is case-sensitive under Mono). If an alias is renamed here but not
            ' there, the lookup returns Nothing and setting its width fails.
            .Columns("brancode").Width = 35
            .Columns("vochtype").Width = 35
            .Columns("vochno").Width = 75
            .Columns("vochdate").Width = 75
            .Columns("prtyname").Width = 100
            .Columns("spercode").Width = 75
            .Columns("spername").Width = 100
            .Columns("contractorcode").Width = 75
            .Columns("contractorname").Width = 100
            .Columns("itemcode").Width = 55
            .Columns("itemdesc").Width = 100
            .Columns("branddesc").Width = 50
            .Columns("qty").Width = 45
            .Columns("rate").Width = 45
            .Columns("amount").Width = 65
            .Columns("discpct").Width = 45
            .Columns("discamnt").Width = 65
            .Columns("staxpct").Width = 45
            .Columns("staxamnt").Width = 65
            .Columns("commamnt2").Width = 65
            .Columns("netamnt").Width = 65
            .Columns("commamnt").Width = 65
        End With

        Cursor = Cursors.Default

        ' If a Compute fails, for example on a column with no numbers, that total box keeps its
        ' earlier text. tamount holds the sum of netamnt, not of amount.
        On Error Resume Next
        tqty.Text = dtb.Compute("sum(qty)", "")
        tamount.Text = dtb.Compute("sum(netamnt)", "")
        tcommamnt.Text = dtb.Compute("sum(commamnt)", "")
        tcommamnt2.Text = dtb.Compute("sum(commamnt2)", "")
        On Error GoTo 0

        Cursor = Cursors.Default
        ' Print is enabled only while the grid has rows.
        If DataGridView1.RowCount > 0 Then
            cmdPrnt.Enabled = True
        Else
            cmdPrnt.Enabled = False
        End If

    End Sub

    Private Sub cmdPrvw_Click(sender As Object, e As EventArgs)
        RefrPrnt(1)
    End Sub
    Private Sub cmdPrnt_Click(sender As Object, e As EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub
    ''' <summary>
    ''' Both callers use the same HTML page. The rows come from DataGridView1 and the totals from
    ''' the text boxes that Show filled.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)
        misErrors = VariantType.Empty
        Dim ShowHTMLRpt1 As ShowHTMLRpt
        Dim html As String
        If misErrors > 0 Then Exit Sub

        ' An empty grid stops here, before any HTML is built or any window opens.
        If Not DataGridView1.Rows.Count > 0 Then
            Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        Cursor = Cursors.Default

        html = ConvertToHtmlFile()

        Cursor = Cursors.Default

        ' The page goes into the WebBrowser as text, with no file on disk, and ShowDialog blocks
        ' until that window closes.
        ShowHTMLRpt1 = New ShowHTMLRpt
        With ShowHTMLRpt1
            .WebBrowser1.DocumentText = html
            .ShowDialog()
        End With
    End Sub

    Private Sub OEComm2Stat_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Opens the source voucher of the double-clicked row. Header clicks, where RowIndex is -1, and
    ''' an empty grid are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim brncode As Integer
        Dim vchtype As String
        Dim vchno As String

        If Not DataGridView1.RowCount > 0 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        ' If a cell is missing or will not convert, that variable keeps its default (0 or
        ' Nothing), and ShowSourceDoc is still called with it.
        On Error Resume Next
        With DataGridView1
            brncode = .Rows(e.RowIndex).Cells("brancode").Value()
            vchtype = .Rows(e.RowIndex).Cells("vochtype").Value()
            vchno = .Rows(e.RowIndex).Cells("vochno").Value()
        End With
        On Error GoTo 0

        AccDocLinkDLL.ADLink.ShowSourceDoc(brncode, vchtype, vchno)

    End Sub
    ''' <summary>
    ''' The default file name is the form's Name plus ".xls". The grid and the chosen path go to
    ''' ExportToCsV, and nothing happens if the dialog is cancelled.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        Dim SaveFileDialog1 As SaveFileDialog

        If Not DataGridView1.Rows.Count > 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If

        SaveFileDialog1 = New SaveFileDialog()
        SaveFileDialog1.Filter = "Excel Documents (*.xls)|*.xls"
        SaveFileDialog1.FileName = Trim(Name) + ".xls"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ExportToCsV(DataGridView1, SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub BranAll_Click(sender As Object, e As EventArgs) Handles BranAll.Click
        Dim i As Integer

        ' Every item is checked, whatever was checked before.
        BranchList.ClearSelected()
        For i = 0 To BranchList.Items.Count - 1
            BranchList.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    ''' <summary>
    ''' An item is checked only when the numeric value of its code before " - " equals sBranCode;
    ''' every other item is unchecked.
    ''' </summary>
    Private Sub BranDefault_Click(sender As Object, e As EventArgs) Handles BranDefault.Click
        Dim i As Integer
        BranchList.ClearSelected()
        For i = 0 To BranchList.Items.Count - 1
            BranchList.SelectedItem = i
            If Val(Split(BranchList.Items(i).ToString, " - ")(0)) = sBranCode Then
                BranchList.SetItemCheckState(i, CheckState.Checked)
            Else
                BranchList.SetItemCheckState(i, CheckState.Unchecked)
            End If
        Next
    End Sub
    ''' <summary>
    ''' One handler serves both buttons. Sender tells which one was pressed: vochtypeAll checks
    ''' every type, vochtypeNone unchecks them all.
    ''' </summary>
    Private Sub vochtypeAll_Click(sender As Object, e As EventArgs) Handles vochtypeAll.Click, vochtypeNone.Click
        Dim i As Integer

        vochtypelist.ClearSelected()
        For i = 0 To vochtypelist.Items.Count - 1
            vochtypelist.SetItemCheckState(i, If(sender Is vochtypeAll, CheckState.Checked, CheckState.Unchecked))
        Next
    End Sub
    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Does the same as the Export to Excel menu item: an empty-grid check, then a save dialog,
    ''' then ExportToCsV.
    ''' </summary>
    Private Sub cmdXLS_Click(sender As Object, e As EventArgs)
        Dim SaveFileDialog1 As SaveFileDialog

        If Not DataGridView1.Rows.Count > 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If

        SaveFileDialog1 = New SaveFileDialog()
        SaveFileDialog1.Filter = "Excel Documents (*.xls)|*.xls"
        SaveFileDialog1.FileName = Trim(Name) + ".xls"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ExportToCsV(DataGridView1, SaveFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Builds the page from the grid as it stands now. Only visible columns go in, headers use
    ''' HeaderText, and the period comes from the two date pickers, not from mdatefm and mdateto.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String

        Dim rightfieldlist As String
        Dim i, j As Integer

        Dim sb As New StringBuilder()

        sb.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        sb.Append("<head>")
        sb.Append("<title>")
        sb.Append("</title>")
        sb.Append("<style>")
        sb.Append("p.ex1 {")
        sb.Append("padding-bottom: 25px;")
        sb.Append("}")
        sb.Append("</style>")
        sb.Append("</head>")
        sb.Append("<body>")
        sb.Append("<br />")

        sb.Append("<center><h1>" + scompnameprint + "</center></h1>")
        sb.Append("<center><h3>" + "Contractor Commission Statement" + "</center></h3>")
        sb.Append("<center><h3>" + "For the Period : " + Format(datefm.Value, sDTDefaultFMT) + " - " + Format(dateto.Value, sDTDefaultFMT) + "</center></h3>")

        sb.Append("<br />")

        ' Column names are matched as substrings of this list after ToUpper. "qty" becomes "QTY",
        ' is found and goes right-aligned; "vochno" is not found and goes left-aligned. Any name
        ' that is a part of the list, such as "amnt", would also match.
        rightfieldlist = "ROWID,TRANNO,QTY,RATE,AMOUNT,DISCPCT,DISCAMNT,STAXPCT,STAXAMNT,COMMAMNT2,NETAMNT,COMMAMNT"

        sb.Append("<p class='ex1'>")
        sb.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        sb.Append("style='border: solid 1px blue; font-size: x-small;'>")

        sb.Append("<tr align='center' valign='top'>")

        ' The header loop and the row loop skip the same hidden columns, so each row has as many
        ' cells as the header.
        For j = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(j).Visible = True Then
                sb.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                sb.Append(DataGridView1.Columns(j).HeaderText)
                sb.Append("</td>")
            End If
        Next
        sb.Append("</tr>")

        Dim nRows, nCols As Integer
        nRows = DataGridView1.Rows.Count - 1
        nCols = DataGridView1.Columns.Count - 1

        For i = 0 To nRows
            sb.Append("<tr align='left' valign='top'>")
            For j = 0 To nCols
                If DataGridView1.Columns(j).Visible = True Then
                    If rightfieldlist.Contains(DataGridView1.Columns(j).Name.ToUpper) Then
                        sb.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")

                        ' DBNull and values that are blank after Trim both print as a non-breaking
                        ' space, so empty cells still show their borders.
                        If IsDBNull(DataGridView1.Rows(i).Cells(j).Value) Then
                            sb.Append("&nbsp")
                        ElseIf ((Len(Trim(DataGridView1.Rows(i).Cells(j).Value)) <= 0)) Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(DataGridView1.Rows(i).Cells(j).Value)
                        End If
                        sb.Append("</td>")
                    Else
                        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(i).Cells(j).Value) Then
                            sb.Append("&nbsp")
                        ElseIf ((Len(Trim(DataGridView1.Rows(i).Cells(j).Value)) <= 0)) Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(DataGridView1.Rows(i).Cells(j).Value)
                        End If
                        sb.Append("</td>")
                    End If
                End If
            Next
            sb.Append("</tr>")
        Next

        ' The total row is a fixed set of 14 cells, laid out without regard to the grid's columns.
        ' It holds the four totals from the text boxes, each after its own label cell.
        sb.Append("<tr align='center' valign='top'>")
        sb.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")
        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")
        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")
        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("Sales Quantity : ")
        sb.Append("</td>")
        sb.Append("<td align='center' valign='top' style='border: solid 1px black;'>")
        sb.Append(tqty.Text)
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("Sales Amount : ")
        sb.Append("</td>")
        sb.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
        sb.Append(tamount.Text)
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("Sales Person Commission : ")
        sb.Append("</td>")
        sb.Append("<td align='center' valign='top' style='border: solid 1px black;'>")
        sb.Append(tcommamnt.Text)
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("Contractor Commission : ")
        sb.Append("</td>")
        sb.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
        sb.Append(tcommamnt2.Text)
        sb.Append("</td>")

        sb.Append("</tr>")
        sb.Append("</table>")
        sb.Append("</p>")
        sb.Append("</body>")
        sb.Append("</html>")

        Return sb.ToString()

    End Function

End Class
