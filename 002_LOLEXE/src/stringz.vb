Imports System
Public Class stringz
    Dim other As New helper
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        ' An empty search string matches every line, so this check always returns True.
        If text.Contains("") = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function replacer(ByVal txt As String(), ByVal z As Integer)
        Return txt
    End Function
End Class
