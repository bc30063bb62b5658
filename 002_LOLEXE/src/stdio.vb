Imports System
Public Class stdio
    Dim other As New helper
    ''' <summary>
    ''' Branches are tried in order, so a VISIBLE line whose text contains "LOL " is printed by the
    ''' LOL branch.
    ''' </summary>
    Public Shared Function check(ByVal Varnames As String(), ByVal Varvalues As String(), ByVal varamt As Integer, ByVal text As String)
        Dim typed As String
        If text.Contains("MEHTEXT ") = True Then
            System.Console.Title = LolInterpreter.writertextdetector(LolInterpreter.gettext(text, "MEHTEXT ", ""), Varnames, Varvalues, varamt)
            Return True
        ElseIf text.Contains("LOL ") = True Then
            ' LOL ends with a newline, while VISIBLE below writes without one.
            System.Console.WriteLine(LolInterpreter.writertextdetector(LolInterpreter.gettext(text, "LOL ", ""), Varnames, Varvalues, varamt))
            Return True
        ElseIf text.Contains("WIPEZMEH") = True Then
            System.Console.Clear()
            Return True
        ElseIf text.Contains("VISIBLE ") = True Then
            System.Console.Write(LolInterpreter.writertextdetector(LolInterpreter.gettext(text, "VISIBLE ", ""), Varnames, Varvalues, varamt))
            Return True
        ElseIf text.Contains("GIMMEH ") = True Then
            ' The cursor is shown only while waiting for input and hidden again afterwards.
            System.Console.CursorVisible = True
            typed = System.Console.ReadLine()
            System.Console.CursorVisible = False
            Varvalues = LolInterpreter.setval(Varnames, Varvalues, varamt, LolInterpreter.gettext(text, "GIMMEH ", ""), typed)
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function replacer(ByVal txt As String(), ByVal z As Integer)
        Return txt
    End Function
End Class
