''' <summary>
''' Report viewer: shows the HTML that the caller puts in WebBrowser1.DocumentText.
''' </summary>
Public Class ShowHTMLRpt
    Inherits Form
    Friend WithEvents WebBrowser1 As New WebBrowser With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Report"
        Size = New Size(1000, 700)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(WebBrowser1)
    End Sub
End Class
