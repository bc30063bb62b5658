Imports System
Public Class MiscCommands
    Dim other As New helper
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        ' Branches are tried in order, so a line holding several keywords is handled by the first
        ' one matched.
        If text.Contains("BRB ") = True Then
            ' The text after BRB is a millisecond count, and non-numeric text makes
            ' Convert.ToInt32 throw.
            helper.Wait(Convert.ToInt32(LolInterpreter.gettext(text, "BRB ", "")))
            Return True
        ElseIf text.Contains("TXT ME A ") = True Then
            MsgBox(LolInterpreter.writertextdetector(LolInterpreter.gettext(text, "TXT ME A ", ""), Varnames, Varvalues, varamt))
            Return True
        ElseIf text.Contains("MEOW") = True Then
            Beep()
            Return True
        ElseIf text.Contains("EXE ") = True Then
            Return True
        ElseIf text.Contains("LOLEXE ") = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function replacer(ByVal txt As String(), ByVal z As Integer)
        txt(z) = Replace(txt(z), " OSVSNDTL", " """ & My.Computer.Info.OSVersion & """")
        ' Must run after the OSVSNDTL replacement, which starts with OSVSN. First keeps only the
        ' version string's first character.
        txt(z) = Replace(txt(z), " OSVSN", " """ & My.Computer.Info.OSVersion.First & """")
        txt(z) = Replace(txt(z), " EXECUTOR", " ""LOLEXE"" ")
        txt(z) = Replace(txt(z), " LOLEXEVSN", " " & My.Application.Info.Version.Major)
        txt(z) = Replace(txt(z), " OSNAME", " """ & My.Computer.Info.OSFullName & """")
        Return txt
    End Function
End Class
