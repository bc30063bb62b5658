Imports System.IO
Imports Xunit

Public Class LolexeTests
    ''' <summary>
    ''' Runs LOLEXE.exe on a script written to a new file, feeding it the given input, and returns
    ''' what it printed.
    ''' </summary>
    Public Shared Function RunLolexe(ByVal script As String, Optional ByVal input As String = "", Optional ByVal args As String = Nothing) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".lols")
        System.IO.File.WriteAllText(file, script)
        Dim info As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LOLEXE.exe"), If(args, """" & file & """"))
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.RedirectStandardOutput = True
        Using lolexe As Process = Process.Start(info)
            lolexe.StandardInput.Write(input)
            lolexe.StandardInput.Close()
            Dim output As String = lolexe.StandardOutput.ReadToEnd()
            lolexe.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub ScriptPrintsVariableSetByArithmetic()
        Dim output As String = RunLolexe("CAN HAS STDIO?" & vbLf & "HAI" & vbLf & "I HAS A X ITZ 2 UP 3 TIEMZ 4" & vbLf & "LOL X" & vbLf & "KTHXBYE" & vbLf)
        Assert.Equal("20" & vbLf, output)
    End Sub
End Class
