Imports System
Public Class interwebz
    
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        ' An empty search string is contained in every string, so this returns True for any line.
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
