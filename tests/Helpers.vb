Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins the form as the example host does, over the PostgreSQL stand-in, and works it as a
''' user would: buttons pressed, keys sent, modal windows answered by a timer.
''' </summary>
Public Module Helpers
    ' Branches 1 and 2; a sale in branch 1 (two lines), a return in branch 2, a cancelled sale.
    Public Const Vouchers As String =
        "insert into branches values (1,'Main'),(2,'North');" &
        "insert into glaccts values (1,'C001','Alpha, Ltd'),(1,'K001','Ken'),(1,'S001','Sam'),(2,'C002','Beta'),(2,'K002','Kim'),(2,'S002','Sue');" &
        "insert into icitems values ('I1','Cement'),('I2','Steel');" &
        "insert into icitembrands values (1,'Acme'),(2,'Bolt');" &
        "insert into glmast values (1,'SLS','1001',current_date,0,'C001','S001','K001',55),(2,'SRT','1002',current_date,null,'C002','S002','K002',10),(1,'SLS','1003',current_date,1,'C001','S001','K001',5);" &
        "insert into ictran values (1,'SLS','1001',current_date,'I1',1,-1,10,100,1000,0,null,5,50,2,20,50,1050)," &
        "(1,'SLS','1001',current_date,'I2',2,-1,2,50,100,0,0,5,5,2,2,5,105),(2,'SRT','1002',current_date,'I1',1,1,-1,100,-100,0,0,5,5,2,2,10,105)," &
        "(1,'SLS','1003',current_date,'I1',1,-1,1,100,100,0,0,5,5,2,2,10,105);"

    ' Empties the database, inserts rows, logs in as the host does and opens the form, its
    ' parameters folder new. before runs after the log-in, before the form loads.
    Public Function Open(ByVal rows As String, Optional ByVal before As Action = Nothing) As OEComm2Stat
        ExampleHost.Host.LogIn() ' for the connection
        Using cn As New Odbc.OdbcConnection(dsnCompStr), cmd As New Odbc.OdbcCommand("delete from branches; delete from glaccts; delete from icitems; delete from icitembrands; delete from glmast; delete from ictran; " & rows, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ExampleHost.Host.LogIn()
        sStartupPath = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(sStartupPath, "parameters"))
        If before IsNot Nothing Then before()
        Dim f As New OEComm2Stat
        f.Show()
        f.Activate()
        Application.DoEvents()
        Return f
    End Function

    Public Function Ctl(ByVal f As Form, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ' Clicks a button, a toolbar button or a menu item by name.
    Public Sub Press(ByVal f As Form, ByVal name As String)
        If f.Controls.Find(name, True).Length > 0 Then Ctl(f, name).PerformClick() : Return
        For Each strip As ToolStrip In {Ctl(f, "ToolStrip"), Ctl(f, "MenuStrip")}
            Dim items = strip.Items.Cast(Of ToolStripItem).ToList
            For Each menu In items.OfType(Of ToolStripMenuItem).ToList
                items.AddRange(menu.DropDownItems.Cast(Of ToolStripItem))
            Next
            For Each item In items.Where(Function(i) i.Name = name)
                ' A File menu item is clicked with its menu open, as a user does.
                If item.OwnerItem IsNot Nothing Then CType(item.OwnerItem, ToolStripMenuItem).ShowDropDown()
                item.PerformClick()
            Next
        Next
    End Sub

    ' A key that Mono's SendKeys does not deliver (F2 comes as "q", Esc never reaches a grid)
    ' goes to the control as the key-down event it raises.
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ' A double-click on a grid cell, as the event the grid raises.
    Public Sub DoubleClick(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ' Runs action; each modal window it opens goes to answer, or is closed. Returns the texts
    ' those windows showed (a message box's message, else the caption), and "left open" for a
    ' window that its answer did not close within two seconds.
    Public Function Modals(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms
                                   If Not m.Modal Then Continue For
                                   If m.Tag IsNot Nothing Then
                                       m.Tag += 1
                                       If m.Tag < 7 Then Continue For
                                       seen.Add("left open")
                                       m.Close()
                                       Exit For
                                   End If
                                   m.Tag = 0
                                   Dim text = m.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   seen.Add(If(text Is Nothing, m.Text, text.GetValue(m)))
                                   If answer Is Nothing Then m.Close() Else answer(m)
                                   Exit For
                               Next
                           End Sub
        t.Start()
        action()
        t.Dispose()
        Return seen
    End Function

    ' Shows the statement; returns the messages it gave.
    Public Function ShowReport(ByVal f As Form) As List(Of String)
        Return Modals(Sub() Press(f, "cmdShowReport"))
    End Function

    ' The listed lines, as "branch type number item qty".
    Public Function Lines(ByVal f As Form) As String()
        Dim view As DataView = Ctl(f, "DataGridView1").DataSource
        Return (From r In view.ToTable.Rows.Cast(Of DataRow)
                Select String.Join(" ", r("brancode"), r("vochtype"), r("vochno"), r("itemcode"), CDec(r("qty")).ToString("0.##"))).ToArray
    End Function

    Public Function Html(ByVal f As Form) As String
        Return f.GetType().GetMethod("ConvertToHtmlFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
    End Function
End Module
