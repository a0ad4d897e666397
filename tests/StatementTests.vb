Imports System.IO

''' <summary>
''' Checks how the statement form opens, filters, totals, refuses bad criteria and handles branch
''' codes, voucher types, closing and Enter. Each test starts from Open over the Vouchers rows. Some
''' tests change a session value in before, which runs after log-in and before the form loads. Lines
''' reads what the grid lists after Show.
''' </summary>
Public Class StatementTests
    <Fact>
    Public Sub OpenShowsTitleSavedDatesBranchesAndVoucherTypes()
        ' The saved dates are written before the form loads, so the form starts with them.
        Dim f = Open(Vouchers, Sub()
                                   File.WriteAllText(Path.Combine(sStartupPath, "parameters", "datefm.txt"), "2026-03-01")
                                   File.WriteAllText(Path.Combine(sStartupPath, "parameters", "dateto.txt"), "2026-03-31")
                               End Sub)
        Assert.Equal("Contractor Commission Statement @ Example Trading Co. (" & Environment.UserName & ") Ver. 1.0.0.0", f.Text)
        Assert.True(CType(Ctl(f, "ToolStrip"), ToolStrip).Items("cmdPrnt").Visible)
        Assert.Equal(#3/1/2026#, Ctl(f, "datefm").Value)
        Assert.Equal(#3/31/2026#, Ctl(f, "dateto").Value)
        Dim branches As CheckedListBox = Ctl(f, "BranchList")
        Assert.Equal({"1 - Main", "2 - North"}, branches.Items.Cast(Of String))
        Assert.Equal({"1 - Main"}, branches.CheckedItems.Cast(Of String))
        Assert.True(branches.Visible)
        Assert.Equal(6, Ctl(f, "vochtypelist").Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub OneBranchIsHiddenButStillShownAndPrintNeedsRightFour()
        ' Dropping North leaves one branch, so the branch list is hidden. A 0 as the fourth access
        ' digit hides Print, yet Show still lists branch 1's lines.
        Dim f = Open(Vouchers.Replace(",(2,'North')", ""), Sub() sAccess = "1110111")
        Assert.False(Ctl(f, "BranchList").Visible)
        Assert.False(CType(Ctl(f, "ToolStrip"), ToolStrip).Items("cmdPrnt").Visible)
        Assert.Empty(ShowReport(f))
        Assert.Equal({"1 SLS 1001 I1 10", "1 SLS 1001 I2 2"}, Lines(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowListsSalesAndReturnsOfAllBranchesWithTotalsAndSavesTheDates()
        Dim f = Open(Vouchers)
        Press(f, "BranAll")
        Assert.Empty(ShowReport(f))
        Assert.Equal({"1 SLS 1001 I1 10", "1 SLS 1001 I2 2", "2 SRT 1002 I1 -1"}, Lines(f))
        ' Quantity is 10 + 2 - 1 = 11. The other totals are the lines' figures with the return's
        ' taken away, for example 50 + 5 - 10 = 45. Voucher 1003 carries 1 where the others carry
        ' 0 or null in glmast, and it never shows.
        Assert.Equal({11D, 1050D, 20D, 45D}, From b In {"tqty", "tamount", "tcommamnt", "tcommamnt2"} Select CDec(Ctl(f, b).Text))
        Assert.Equal(Format(Ctl(f, "datefm").Value, "yyyy-MM-dd"), File.ReadAllText(Path.Combine(sStartupPath, "parameters", "datefm.txt")))
        Assert.Equal(Format(Today, "yyyy-MM-dd"), File.ReadAllText(Path.Combine(sStartupPath, "parameters", "dateto.txt")))
        f.Close()
    End Sub

    <Fact>
    Public Sub EachFilterNarrowsTheLines()
        Dim f = Open(Vouchers)
        Press(f, "BranAll")
        ' Each rule is field=value=expected line. The field is cleared after each run so that only
        ' one filter applies at a time.
        For Each rule In {"itemcdfm=I2=1 SLS 1001 I2 2", "brandcdfm=2=1 SLS 1001 I2 2", "acctcdfm=C002=2 SRT 1002 I1 -1",
                            "spercdfm=S002=2 SRT 1002 I1 -1", "commcode2=K002=2 SRT 1002 I1 -1"}
            Dim part = rule.Split("="c)
            Ctl(f, part(0)).Text = part(1)
            Assert.Empty(ShowReport(f))
            Assert.Equal({part(2)}, Lines(f))
            Ctl(f, part(0)).Text = ""
        Next
        Ctl(f, "BranchList").SetItemChecked(0, False)
        ShowReport(f)
        Assert.Equal({"2 SRT 1002 I1 -1"}, Lines(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowRefusesNoBranchNoRowsAndDatesPastTheLimit()
        Dim f = Open(Vouchers, Sub() sReportLimitDays = 30)
        Ctl(f, "BranchList").SetItemChecked(0, False)
        Assert.Equal({"Invalid Branch Selection!"}, ShowReport(f))
        Press(f, "BranDefault")
        Ctl(f, "itemcdfm").Text = "I9"
        Assert.Equal({"Data not exist for selected criteria"}, ShowReport(f))
        Ctl(f, "datefm").Value = Today.AddDays(-40)
        Dim said = ShowReport(f)
        ' With a 30-day limit, a start 40 days back is reset to 29 days back and the end to
        ' tomorrow.
        Assert.Equal(Today.AddDays(-29), Ctl(f, "datefm").Value.Date)
        Assert.Equal(Today.AddDays(1), Ctl(f, "dateto").Value.Date)
        Assert.Equal({"Please dont use date beyond { " & Format(Today.AddDays(-29), "dd/MMM/yyyy") & " } "}, said)
        Ctl(f, "itemcdfm").Text = ""
        Assert.Empty(ShowReport(f))
        Assert.Equal({"1 SLS 1001 I1 10", "1 SLS 1001 I2 2"}, Lines(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowTakesTwoDigitBranchCodesWhole()
        ' Replacing "(2," turns each row keyed by 2 into 12. Branch 1's lines must stay out even
        ' though 1 begins 12.
        Dim f = Open(Vouchers.Replace("(2,", "(12,"), Sub() sBranCode = 12)
        Assert.Equal({"12 - North"}, CType(Ctl(f, "BranchList"), CheckedListBox).CheckedItems.Cast(Of String))
        ShowReport(f)
        Assert.Equal({"12 SRT 1002 I1 -1"}, Lines(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub BranchSelectAllAndSelectDefaultWithTwoDigitCodes()
        Dim f = Open(Vouchers.Replace("(2,", "(12,"), Sub() sBranCode = 12)
        Dim branches As CheckedListBox = Ctl(f, "BranchList")
        Press(f, "BranAll")
        Assert.Equal(2, branches.CheckedItems.Count)
        Press(f, "BranDefault")
        Assert.Equal({"12 - North"}, branches.CheckedItems.Cast(Of String))
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckedVoucherTypesNarrowTheLines()
        Dim f = Open(Vouchers)
        Dim types As CheckedListBox = Ctl(f, "vochtypelist")
        Press(f, "vochtypeAll")
        Assert.Equal(6, types.CheckedItems.Count)
        ' With no type checked, all three lines are still listed. Checking only the sixth type
        ' leaves just the return.
        Press(f, "vochtypeNone")
        Assert.Equal(0, types.CheckedItems.Count)
        Press(f, "BranAll")
        ShowReport(f)
        Assert.Equal(3, Lines(f).Length)
        types.SetItemChecked(5, True)
        ShowReport(f)
        Assert.Equal({"2 SRT 1002 I1 -1"}, Lines(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub CloseButtonFileExitAndExitCloseTheForm()
        For Each button In {"ExitToolStripMenuItem2", "cmdExt", "ExitToolStripMenuItem"}
            ' A fresh form each time, since every press must leave its form disposed.
            Dim f = Open(Vouchers)
            Press(f, button)
            Assert.True(f.IsDisposed, button)
        Next
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextField()
        Dim f = Open(Vouchers)
        ' Open supplies the data and log-in only; a new form is shown modally below.
        f.Close()
        f = New OEComm2Stat
        Dim moved As String = ""
        Dim t As New Timer With {.Interval = 500}
        ' The first tick focuses the item field and sends Enter. The next tick records where focus
        ' went and closes the form, which ends ShowDialog.
        AddHandler t.Tick, Sub()
                               If moved = "" Then
                                   Ctl(f, "itemcdfm").Focus()
                                   moved = "sent"
                                   SendKeys.Send("{ENTER}")
                               Else
                                   moved = f.ActiveControl.Name
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        ' Shown modally so the keys pass through the form's own message loop.
        f.ShowDialog()
        t.Dispose()
        Assert.Equal("datefm", moved)
    End Sub
End Class
