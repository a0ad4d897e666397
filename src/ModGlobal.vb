''' <summary>
''' Session values that the host (the ERP's main menu) sets after log-in, and the shared
''' functions the report forms call: data access, lookup help and export.
''' </summary>
Public Module ModGlobal
    Public sMenudesc, sCompName, scompnameprint, sUserId, sFormpara, sAccess As String
    Public sComponentPath, sStartupPath As String
    Public mdatefm, mdateto As Date
    Public dtbranches As DataTable
    Public sBranCode, snoofbranches, sReportLimitDays As Integer
    ' sDtQuery must give a date literal the database reads, e.g. yyyy-MM-dd.
    Public sDtQuery, sDtFormatMMM, sDTDefaultFMT As String
    Public sbranlist As String
    ' Suffix of the year tables (glmast, ictran, glaccts, icitems).
    Public sYearTag As String
    ' dsnCompType "ODBC" reaches dsnCompStr through ODBC; any other value through SqlClient.
    Public dsnCompType, dsnCompStr As String

    ''' <summary>
    ''' Runs the query as it is and returns its rows. Values, if any, stand for the ? marks in
    ''' the query, in order.
    ''' </summary>
    Public Function getdata(ByVal dsnType As String, ByVal dsnString As String, ByVal query As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Dim da As Common.DbDataAdapter
        Dim i As Integer
        If UCase(dsnType) = "ODBC" Then
            da = New OdbcDataAdapter(query, dsnString)
        Else
            ' SqlClient takes named parameters: the n-th ? becomes @pn.
            If values.Length > 0 Then
                Dim parts() As String = query.Split("?"c)
                query = parts(0)
                For i = 1 To parts.Length - 1
                    query = query & "@p" & i & parts(i)
                Next
            End If
            da = New SqlDataAdapter(query, dsnString)
        End If
        For i = 0 To values.Length - 1
            Dim p As Common.DbParameter = da.SelectCommand.CreateParameter()
            p.ParameterName = "@p" & (i + 1)
            p.Value = values(i)
            da.SelectCommand.Parameters.Add(p)
        Next
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Lists the master rows for helpKey in a modal grid and returns the picked row's
    ''' returnColumn; closed without a pick it returns currentText. Accounts are those of branch.
    ''' </summary>
    Public Function HelpShow(ByVal helpKey As String, ByVal formName As String, ByVal currentText As String, ByVal returnColumn As String, ByVal branch As Integer, ByVal extra As String) As String
        Dim dt As DataTable
        Dim picked As String = currentText
        Select Case helpKey
            Case "itemcode"
                dt = getdata(dsnCompType, dsnCompStr, "select itemcode, itemdesc from icitems" + sYearTag + " order by itemcode")
            Case "itembrand"
                dt = getdata(dsnCompType, dsnCompStr, "select brandcode, branddesc from icitembrands order by brandcode")
            Case Else
                dt = getdata(dsnCompType, dsnCompStr, "select acctcode, acctdesc from glaccts" + sYearTag + " where brancode = ? order by acctcode", branch)
        End Select

        Dim frm As New Form With {.Text = "Help", .Size = New Size(500, 400), .StartPosition = FormStartPosition.CenterScreen}
        Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .DataSource = dt}
        frm.Controls.Add(grid)
        AddHandler grid.CellDoubleClick, Sub(s, e)
                                             If e.RowIndex < 0 Then Exit Sub
                                             picked = grid.Rows(e.RowIndex).Cells(returnColumn).Value.ToString
                                             frm.Close()
                                         End Sub
        AddHandler grid.KeyDown, Sub(s, e)
                                     If e.KeyCode = Keys.Enter AndAlso grid.CurrentRow IsNot Nothing Then
                                         picked = grid.CurrentRow.Cells(returnColumn).Value.ToString
                                         e.Handled = True
                                         frm.Close()
                                     ElseIf e.KeyCode = Keys.Escape Then
                                         frm.Close()
                                     End If
                                 End Sub
        frm.ShowDialog()
        frm.Dispose()
        Return picked
    End Function

    ''' <summary>
    ''' Writes the grid's column headers, then each row, as comma-separated text. A field holding
    ''' a comma, a quote or a line break is quoted, its quotes doubled.
    ''' </summary>
    Public Sub ExportToCsV(ByVal grid As DataGridView, ByVal fileName As String)
        Dim sb As New System.Text.StringBuilder
        Dim fields As New List(Of String)
        For Each col As DataGridViewColumn In grid.Columns
            fields.Add(col.HeaderText)
        Next
        sb.AppendLine(CsvLine(fields))
        For Each row As DataGridViewRow In grid.Rows
            If row.IsNewRow Then Continue For
            fields.Clear()
            For Each cell As DataGridViewCell In row.Cells
                fields.Add(cell.Value & "")
            Next
            sb.AppendLine(CsvLine(fields))
        Next
        IO.File.WriteAllText(fileName, sb.ToString)
    End Sub

    Private Function CsvLine(ByVal fields As List(Of String)) As String
        Dim i As Integer
        For i = 0 To fields.Count - 1
            If fields(i).IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                fields(i) = """" & fields(i).Replace("""", """""") & """"
            End If
        Next
        Return String.Join(",", fields)
    End Function
End Module
