Imports System
Public Class filez
    
    ''' <summary>
    ''' Commands are tested in order and the first contained keyword wins. True means the line held
    ''' one of the file command words.
    ''' </summary>
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        Dim thing As String
        If text.Contains("READFILE ") = True Then
            thing = LolInterpreter.gettext(text, "READFILE """, """ TO ")
            Try
            Catch ex As Exception
            End Try
            Return True
        ElseIf text.Contains("WRITEFILE ") = True Then
            Return True
        ElseIf text.Contains("COPYFILE ") = True Then
            Return True
        ElseIf text.Contains("COPYDIR ") = True Then
            Return True
        ElseIf text.Contains("DELDIR ") = True Then
            Return True
        ElseIf text.Contains("DELFILE ") = True Then
            Return True
        ElseIf text.Contains("FILEEXISTS ") = True Then
            Return True
        ElseIf text.Contains("DIREXISTS ") = True Then
            Return True
        ElseIf text.Contains("NEWDIR ") = True Then
            Return True
        ElseIf text.Contains("NEWFILE ") = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function replacer(ByVal txt As String(), ByVal z As Integer)
        ' The leading space means the word is replaced only after a space, e.g. LOL MEHDIR becomes
        ' LOL followed by the quoted Location. The array is changed in place and also returned.
        txt(z) = Replace(txt(z), " MEHDIR", " """ & LolInterpreter.Location & """")
        Return txt
    End Function
End Class
