Imports System
Public Class filez
    
    ''' <summary>
    ''' Commands are tested in order and the first contained keyword wins. True means the line held
    ''' one of the file command words.
    ''' </summary>
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        Dim filepath As String
        If text.Contains("READFILE ") = True Then
            filepath = LolInterpreter.gettext(text, "READFILE """, """ TO ")
            Try
                Varvalues = LolInterpreter.setval(Varnames, Varvalues, varamt, LolInterpreter.gettext(text, """ TO "), My.Computer.FileSystem.ReadAllText(filepath))
            Catch ex As Exception
            End Try
            Return True
        ElseIf text.Contains("WRITEFILE ") = True Then
            My.Computer.FileSystem.WriteAllText(LolInterpreter.gettext(text, "WRITEFILE """, """ TO "), LolInterpreter.writertextdetector(LolInterpreter.gettext(text, """ TO "), Varnames, Varvalues, varamt), False)
            Return True
        ElseIf text.Contains("COPYFILE ") = True Then
            My.Computer.FileSystem.CopyFile(LolInterpreter.gettext(text, "COPYFILE """, """ TO "), LolInterpreter.gettext(text, """ TO """, """"))
            Return True
        ElseIf text.Contains("COPYDIR ") = True Then
            My.Computer.FileSystem.CopyDirectory(LolInterpreter.gettext(text, "COPYDIR """, """ TO "), LolInterpreter.gettext(text, """ TO """, """"))
            Return True
        ElseIf text.Contains("DELDIR ") = True Then
            My.Computer.FileSystem.DeleteDirectory(LolInterpreter.gettext(text, "DELDIR """, """"), FileIO.DeleteDirectoryOption.DeleteAllContents)
            Return True
        ElseIf text.Contains("DELFILE ") = True Then
            My.Computer.FileSystem.DeleteFile(LolInterpreter.gettext(text, "DELFILE """, """"))
            Return True
        ElseIf text.Contains("FILEEXISTS ") = True Then
            Varvalues = LolInterpreter.setval(Varnames, Varvalues, varamt, LolInterpreter.gettext(text, """ TO "), My.Computer.FileSystem.FileExists(LolInterpreter.gettext(text, "FILEEXISTS """, """ TO ")))
            Return True
        ElseIf text.Contains("DIREXISTS ") = True Then
            Varvalues = LolInterpreter.setval(Varnames, Varvalues, varamt, LolInterpreter.gettext(text, """ TO "), My.Computer.FileSystem.DirectoryExists(LolInterpreter.gettext(text, "DIREXISTS """, """ TO ")))
            Return True
        ElseIf text.Contains("NEWDIR ") = True Then
            My.Computer.FileSystem.CreateDirectory(LolInterpreter.gettext(text, "NEWDIR """, """"))
            Return True
        ElseIf text.Contains("NEWFILE ") = True Then
            My.Computer.FileSystem.WriteAllText(LolInterpreter.gettext(text, "NEWFILE """, """"), "", False)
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
