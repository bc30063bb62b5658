Imports System.IO
Imports Xunit

<Collection("LanriDex and LOLEXE")>
Public Class LolexeTests
    ''' <summary>
    ''' Runs LOLEXE.exe on a script written to a new file, feeding it the given input, and returns
    ''' what it printed; it runs from the temporary folder and must end within ten seconds.
    ''' </summary>
    Public Shared Function RunLolexe(ByVal script As String, Optional ByVal input As String = "", Optional ByVal args As String = Nothing) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".lols")
        System.IO.File.WriteAllText(file, script)
        Dim info As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LOLEXE.exe"), If(args, """" & file & """"))
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.RedirectStandardOutput = True
        info.WorkingDirectory = Path.GetTempPath()
        Using lolexe As Process = Process.Start(info)
            lolexe.StandardInput.Write(input)
            lolexe.StandardInput.Close()
            Dim ended As Boolean = lolexe.WaitForExit(10000)
            If Not ended Then lolexe.Kill()
            Assert.True(ended, "LOLEXE did not end")
            Return lolexe.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub ScriptPrintsVariableSetByArithmetic()
        Dim output As String = RunLolexe("CAN HAS STDIO?" & vbLf & "HAI" & vbLf & "I HAS A X ITZ 2 UP 3 TIEMZ 4" & vbLf & "LOL X" & vbLf & "I HAS A Y ITZ 2 TIEMZ ((1 UP 2) UP 3)" & vbLf & "LOL Y" & vbLf & "KTHXBYE" & vbLf)
        Assert.Equal("20" & vbLf & "12" & vbLf, output)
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

    <Fact>
    Public Sub MebbeWithIzTakesItsBranch()
        Assert.Equal("TWO" & vbLf, RunLolexe(String.Join(vbLf, {"CAN HAS STDIO?", "HAI", "I HAS A X ITZ 2", "IZ X LIEK 1? ORLY", "YARLY", "LOL ""ONE""",
            "MEBBE IZ X LIEK 2?", "LOL ""TWO""", "NOWAY", "LOL ""OTHER""", "KTHX", "KTHXBYE"})))
    End Sub

    <Fact>
    Public Sub GtfoInsideLoopEndsProgram()
        Assert.Equal("ONCE" & vbLf, RunLolexe(String.Join(vbLf, {"CAN HAS STDIO?", "HAI", "IM IN YR LOOP", "LOL ""ONCE""", "GTFO", "IM OUTTA YR LOOP", "LOL ""AFTER""", "KTHXBYE"})))
    End Sub

    <Fact>
    Public Sub ArrowsRunNamedBlock()
        Assert.Equal("GREETINGS" & vbLf & "AGAIN" & vbLf, RunLolexe(String.Join(vbLf, {"CAN HAS STDIO?", "HAI", ">>> GREET", "KTHXBYE", "CODE GREET", "LOL ""GREETINGS""", "IZ 1 LIEK 1? LOL ""AGAIN""", "KTHXCYA"})))
    End Sub

    <Fact>
    Public Sub BrbInARowWaitsEachTime()
        Assert.Equal("DONE" & vbLf, RunLolexe("CAN HAS STDIO?" & vbLf & "CAN HAS MOAR?" & vbLf & "HAI" & vbLf & String.Concat(Enumerable.Repeat("BRB 10" & vbLf, 60)) & "LOL ""DONE""" & vbLf & "KTHXBYE"))
    End Sub

    <Fact>
    Public Sub LocnPrintsTheFolderOfLolexe()
        Dim output As String = RunLolexe("", "LOCN" & vbLf & "EXIT" & vbLf, "")
        Assert.Contains(vbLf & AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "\LOLEXE.exe" & vbLf, output)
    End Sub

    <Fact>
    Public Sub PromptOpensScriptAndRunsLines()
        Dim name As String = Guid.NewGuid().ToString().ToUpper() & ".LOLS"
        File.WriteAllText(Path.Combine(Path.GetTempPath(), name), "CAN HAS STDIO?" & vbLf & "HAI" & vbLf & "LOL ""OPENED""" & vbLf & "KTHXBYE")
        Dim opened As String = RunLolexe("", "OPEN " & name & vbLf & "HELP" & vbLf, "")
        Assert.EndsWith("OPENED" & vbLf & vbLf, opened)
        Assert.Contains("LOLEXE\RUN >>>HAI" & vbLf, RunLolexe("", "RUN" & vbLf & "I HAS A X ITZ Y UP 1" & vbLf & "LOL ""HAI""" & vbLf & "EXIT" & vbLf & "EXIT" & vbLf, ""))
        Assert.EndsWith("LOLEXE\RUN >>>" & vbLf & "LOLEXE >>>" & vbLf & vbLf, RunLolexe("", "RUN" & vbLf, ""))
    End Sub
End Class
