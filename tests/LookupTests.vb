''' <summary>
''' Drives the item, account and brand lookups through the shared help window and checks what each
''' lists and what it leaves in its field. Lookup runs the opening action under Modals. Its answer
''' takes the window's first control as the grid, records the grid's first-column codes, then hands
''' the grid to the chosen answer.
''' </summary>
Public Class LookupTests
    ''' <summary>
    ''' Down then Enter selects the second row, and Enter in the help grid takes that row's value
    ''' and closes the window.
    ''' </summary>
    Private ReadOnly PickSecond As Action(Of DataGridView) = Sub(grid) SendKeys.Send("{DOWN}{ENTER}")

    ' Opens a lookup through open and answers its grid; returns the codes it listed.
    Private Function Lookup(ByVal open As Action, ByVal answer As Action(Of DataGridView)) As String()
        Dim listed As String() = {}
        Dim said = Modals(open, Sub(m)
                                    listed = (From r As DataGridViewRow In CType(m.Controls(0), DataGridView).Rows Select CStr(r.Cells(0).Value)).ToArray
                                    answer(m.Controls(0))
                                End Sub)
        Assert.Equal({"Help"}, said)
        Return listed
    End Function

    <Fact>
    Public Sub LookupPutsThePickedCodeInTheField()
        Dim f = Open(Vouchers)
        Assert.Equal({"I1", "I2"}, Lookup(Sub() Key(Ctl(f, "itemcdfm"), Keys.F2), PickSecond))
        Assert.Equal("I2", Ctl(f, "itemcdfm").Text)
        ' Only the accounts inserted for branch 1 are listed.
        Assert.Equal({"C001", "K001", "S001"}, Lookup(Sub() Press(f, "h_commcode2"), PickSecond))
        Assert.Equal("K001", Ctl(f, "commcode2").Text)
        Ctl(f, "itemcdfm").Text = ""
        Ctl(f, "commcode2").Text = ""
        Lookup(Sub() Press(f, "h_brandcdfm"), Sub(grid) DoubleClick(grid, 1, 1))
        Assert.Equal("2", Ctl(f, "brandcdfm").Text)
        ShowReport(f)
        Assert.Equal({"1 SLS 1001 I2 2"}, Lines(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub EscapeLeavesTheTypedText()
        Dim f = Open(Vouchers)
        Ctl(f, "spercdfm").Text = "S0"
        Lookup(Sub() Press(f, "h_spercdfm"), Sub(grid) Key(grid, Keys.Escape))
        Assert.Equal("S0", Ctl(f, "spercdfm").Text)
        f.Close()
    End Sub
End Class
