Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports LanriDex

' Both classes share one collection, so they run one after another rather than side by side: the
' forms' X display sometimes failed to open while LOLEXE processes started and ended.
<Collection("LanriDex and LOLEXE")>
Public Class LanriDexTests
    ''' <summary>
    ''' Answers every modal dialog that opens (message box or file dialog) with the given result,
    ''' as a click on that button would; a given file dialog is first given the file name.
    ''' </summary>
    Private Shared Function AnswerDialogs(ByVal result As DialogResult, Optional ByVal fileDialog As FileDialog = Nothing, Optional ByVal fileName As String = Nothing) As Timer
        Dim answerer As New Timer With {.Interval = 200}
        AddHandler answerer.Tick, Sub()
                                      For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                          If open.Modal AndAlso fileDialog IsNot Nothing Then fileDialog.FileName = fileName
                                          If open.Modal Then open.DialogResult = result
                                      Next
                                  End Sub
        answerer.Start()
        Return answerer
    End Function

    ''' <summary>
    ''' Shows the form without main_Load, which would open the test runner's command line as a script.
    ''' </summary>
    Private Shared Sub ShowWithoutLoad(ByVal form As MainForm)
        RemoveHandler form.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), form, "main_Load"), EventHandler)
        form.Show()
    End Sub

    ''' <summary>
    ''' Runs the action with the named program moved out of LanriDex's own folder, as if it were missing.
    ''' </summary>
    Private Shared Sub WithoutProgram(ByVal name As String, ByVal action As Action)
        Dim program As String = Path.Combine(Path.GetDirectoryName(GetType(MainForm).Assembly.Location), name)
        Dim there As Boolean = File.Exists(program)
        If there Then File.Move(program, program & ".away")
        Try
            action()
        Finally
            If there Then File.Move(program & ".away", program)
        End Try
    End Sub

    <Fact>
    Public Sub HighlightColoursKeywordAndString()
        Using form As New MainForm()
            form.EditorText.Text = "I HAS A X ITZ ""CAT"" "
            form.highlight()
            Assert.Equal("I HAS A X ITZ ""CAT"" ", form.EditorText.Text)
            form.EditorText.Select(0, 7)
            Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb(), form.EditorText.SelectionColor.ToArgb())
            form.EditorText.Select(15, 3)
            Assert.Equal(Color.FromArgb(0, 128, 0).ToArgb(), form.EditorText.SelectionColor.ToArgb())
            form.EditorText.Text = "IZ X LIKE 1? LOL ""SAME"""
            form.highlight()
            Assert.Equal("IZ X LIKE 1? LOL ""SAME""", form.EditorText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingAddsNoLines()
        Using form As New MainForm()
            form.EditorText.Text = "HAI" & vbLf & "LOL X" & vbLf & "KTHXBYE"
            Dim keyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each typed As Char In "ABC"
                keyPress.Invoke(form.EditorText, {New KeyPressEventArgs(typed)})
            Next
            Assert.Equal("HAI" & vbLf & "LOL X" & vbLf & "KTHXBYE", form.EditorText.Text)
            form.EditorText.SelectAll()
            keyPress.Invoke(form.EditorText, {New KeyPressEventArgs("Q"c)})
            Assert.Equal(form.EditorText.Text, form.EditorText.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Dim form As New MainForm()
        form.ExitToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub NewStartsLanriDexFromItsOwnFolder()
        Dim startedIn As String = Directory.GetCurrentDirectory()
        Dim noLanriDex As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(noLanriDex)
        Dim before As Integer() = Process.GetProcesses().Select(Function(p) p.Id).ToArray()
        Using form As New MainForm(), answerer As Timer = AnswerDialogs(DialogResult.Cancel)
            Directory.SetCurrentDirectory(noLanriDex)
            Try
                form.NewToolStripMenuItem.PerformClick()
            Finally
                Directory.SetCurrentDirectory(startedIn)
                For Each started As Process In Process.GetProcesses().Where(Function(p) Not before.Contains(p.Id) AndAlso p.ProcessName.StartsWith("mono"))
                    started.Kill()
                Next
            End Try
            Assert.Equal("Opened new instance of LanriDex", form.StatusLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewFallbackForgetsTheOldFile()
        Dim oldFile As String = Path.GetTempFileName()
        File.WriteAllText(oldFile, "OLD")
        Using form As New MainForm(), answerer As Timer = AnswerDialogs(DialogResult.No)
            GetType(MainForm).GetField("savepath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, oldFile)
            WithoutProgram("LanriDex.exe", Sub() form.NewToolStripMenuItem.PerformClick())
            Assert.Equal("untitled - LanriDex", form.Text)
            form.EditorText.Text = "NEW"
            form.SaveToolStripMenuItem.PerformClick()
            Assert.Equal("Save Cancelled", form.StatusLabel.Text)
            Assert.Equal("OLD", File.ReadAllText(oldFile))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsToALockedFileReportsIt()
        Dim locked As String = Path.GetTempFileName()
        Using form As New MainForm(), held As New FileStream(locked, FileMode.Open, FileAccess.Read, FileShare.None)
            Using answerer As Timer = AnswerDialogs(DialogResult.OK, form.SaveDialog, locked)
                form.EditorText.Text = "NEW"
                form.SaveAsToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("Save File as...", form.StatusLabel.Text)
            Assert.Equal("untitled - LanriDex", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExecuteAndHelpWithoutLolexeReportIt()
        Using form As New MainForm(), answerer As Timer = AnswerDialogs(DialogResult.OK)
            form.EditorText.Text = "HAI" & vbLf & "KTHXBYE"
            WithoutProgram("LOLEXE.exe", Sub()
                                             form.ExecuteToolStripMenuItem.PerformClick()
                                             form.LOLEXEHelpToolStripMenuItem.PerformClick()
                                         End Sub)
            Assert.True(form.Enabled)
            Assert.False(File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "LanriDex_file.lols")))
        End Using
    End Sub

    <Fact>
    Public Sub PastingLinesAtTheEndKeepsThem()
        Using form As New MainForm()
            form.EditorText.Text = "HAI" & vbLf & "LOL X" & vbLf & "KTHXBYE" & vbLf
            form.highlight()
            form.EditorText.Select(0, 10)
            form.CopyToolStripMenuItem.PerformClick()
            form.EditorText.Select(17, 0)
            form.highlight()
            form.EditorText.SelectedText = vbLf
            form.PasteToolStripMenuItem.PerformClick()
            Assert.Equal("HAI" & vbLf & "LOL X" & vbLf & "KTHXBYE" & vbLf & "HAI" & vbLf & "LOL X" & vbLf & vbLf, form.EditorText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithTextSavesWhenAnsweredYes()
        Dim saved As String = Path.GetTempFileName()
        Using form As New MainForm(), answerer As Timer = AnswerDialogs(DialogResult.Yes)
            GetType(MainForm).GetField("savepath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, saved)
            ShowWithoutLoad(form)
            form.EditorText.Text = "HAI" & vbLf & "KTHXBYE"
            form.Close()
        End Using
        Assert.Equal("HAI" & vbLf & "KTHXBYE", File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub ToolbarItemHidesAndShowsTheToolbar()
        Dim settings As Global.LanriDex.My.MySettings = Global.LanriDex.My.MySettings.Default
        Dim found As Boolean = settings.toolstripvisible
        Using form As New MainForm()
            ShowWithoutLoad(form)
            Try
                form.mitbar.PerformClick()
                Assert.False(form.MainToolStrip.Visible)
                Assert.False(settings.toolstripvisible)
                form.mitbar.PerformClick()
                Assert.True(form.MainToolStrip.Visible)
                Assert.True(settings.toolstripvisible)
            Finally
                settings.toolstripvisible = found
                settings.Save()
            End Try
        End Using
    End Sub
End Class
