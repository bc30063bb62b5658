Imports System
Public Class NewCommands
    Dim other As New helper
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        ' The trailing space keeps NEWDIR and NEWFILE lines from matching this check.
        If text.Contains("NEW ") = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function replacer(ByVal txt As String(), ByVal z As Integer)
        Return txt
    End Function
End Class
