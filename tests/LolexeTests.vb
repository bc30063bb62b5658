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

    <Fact>
    Public Sub FilezCommandsWorkOnFiles()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        Dim script As String = String.Join(vbLf, {"CAN HAS STDIO?", "CAN HAS FILEZ?", "HAI", "I HAS A TXT", "I HAS A THERE",
            "NEWDIR ""@/sub""", "NEWFILE ""@/sub/empty.txt""", "WRITEFILE ""@/sub/a.txt"" TO ""KITTEH"" N TXT",
            "READFILE ""@/sub/a.txt"" TO TXT", "LOL TXT", "COPYFILE ""@/sub/a.txt"" TO ""@/sub/b.txt""", "COPYDIR ""@/sub"" TO ""@/copy""",
            "FILEEXISTS ""@/copy/b.txt"" TO THERE", "LOL THERE", "READFILE ""@/copy/empty.txt"" TO TXT", "LOL ""["" N TXT N ""]""",
            "DELFILE ""@/copy/b.txt""", "FILEEXISTS ""@/copy/b.txt"" TO THERE", "LOL THERE",
            "DELDIR ""@/copy""", "DIREXISTS ""@/copy"" TO THERE", "LOL THERE", "DIREXISTS ""@/sub"" TO THERE", "LOL THERE", "KTHXBYE"}).Replace("@", folder)
        Assert.Equal("KITTEHNOOB" & vbLf & "True" & vbLf & "[]" & vbLf & "False" & vbLf & "False" & vbLf & "True" & vbLf, RunLolexe(script))
        Assert.Equal({"a.txt", "b.txt", "empty.txt"}, Directory.GetFiles(Path.Combine(folder, "sub")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
    End Sub

    <Fact>
    Public Sub ReadfileOfMissingFileLeavesVariable()
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Assert.Equal("NONE" & vbLf, RunLolexe("CAN HAS STDIO?" & vbLf & "CAN HAS FILEZ?" & vbLf & "HAI" & vbLf & "I HAS A TXT ITZ ""NONE""" & vbLf & "READFILE """ & missing & """ TO TXT" & vbLf & "LOL TXT" & vbLf & "KTHXBYE"))
    End Sub
End Class
