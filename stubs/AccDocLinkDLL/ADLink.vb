' Stand-in for the ERP's document-link DLL (AccDocLinkDLL). The real one opens the voucher
' screens, which belong to the host program; this one only tells which voucher was asked for.
Namespace AccDocLinkDLL
    Public Class ADLink
        Public Shared Sub ShowSourceDoc(ByVal brncode As Integer, ByVal vchtype As String, ByVal vchno As String)
            MsgBox("Source voucher: branch " & brncode & ", type " & vchtype & ", number " & vchno)
        End Sub
    End Class
End Namespace
