''' <summary>
''' A text editor window for LOLScript source. It keeps the current file path in savepath, writes
''' files through a shared save routine, and after most edits recolours the whole text by rebuilding
''' it as RTF in highlight. Opening a file, Save As, the command-line path at load and Execute all
''' move the box's plain text in and out of files, while highlight turns that plain text into
''' coloured RTF and puts the caret back. Save asks for a path only while savepath is empty, so
''' every flow that sets or clears savepath changes what the next save does. Panel and strip
''' visibility are read from My.Settings at load, and the View toggles write them back and save them
''' at once.
''' </summary>
Public Class MainForm
    Dim objStreamWriter As IO.StreamWriter 'declares the needed writing variables
    Dim usr As String 'declares main word variable
    ''' <summary>
    ''' Holds the text captured by save and Save As just before it is written out.
    ''' </summary>
    Dim words As String 'declares the secondary word variable
    ''' <summary>
    ''' Path of the file being edited. An empty value means the text has no file yet, which makes
    ''' save ask for one through SaveDialog.
    ''' </summary>
    Dim savepath As String
    Dim showdots As Boolean = False
    Dim islighted As Boolean = True
    Dim tabamt As Integer = 0
    Dim enterd As Boolean = False
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click
        IdleTimer.Enabled = True
        Try
            ' The new instance is started from the program's own folder. If it cannot be started,
            ' the Catch clears this window instead.
            Shell(My.Application.Info.DirectoryPath & "\LanriDex.exe", AppWinStyle.NormalFocus)
            StatusLabel.Text = "Opened new instance of LanriDex"
        Catch
            StatusLabel.Text = "Error opening new instance, changing to reload"
            ' Yes runs save and then clears the box and path, No clears them without saving, and
            ' Cancel leaves both the text and the path as they were.
            Select Case MsgBox("Do you want to save?", MsgBoxStyle.YesNoCancel)
                Case vbYes
                    'puts the information in the text box into the string
                    save() 'saves
                    EditorText.Text = "" 'resets box
                    savepath = ""
                    Me.Text = "untitled - LanriDex"
                    StatusLabel.Text = "Changed to new after error."
                Case vbNo
                    EditorText.Text = "" 'resets box
                    savepath = ""
                    Me.Text = "untitled - LanriDex"
                    StatusLabel.Text = "Changed to new after error."
                Case vbCancel
                    StatusLabel.Text = "Canceled new: Error creating instance"
            End Select
        End Try
    End Sub

    Private Sub main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' FormClosed runs when the window is already closing, so the question offers only Yes or
        ' No. An empty box skips it entirely.
        If Not EditorText.Text = "" Then
            Select Case MsgBox("Do you want to save?", MsgBoxStyle.YesNo)
                Case vbYes
                    'puts the information in the text box into the string
                    save() 'saves
            End Select
        End If
    End Sub

    Private Sub main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Seeds the box with an empty RTF document in the same font that highlight later
            ' writes.
            EditorText.Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Lucida Sans Unicode;}}{\colortbl ;\red255\green0\blue0;\red0\green0\blue255;\red0\green128\blue0;\red165\green42\blue42;\red128\green128\blue128;\red173\green216\blue230;}\viewkind4\uc1\pard\f0\fs18 }"
            ' When both panes are hidden, the outer split's second panel is collapsed entirely.
            ' Otherwise only the hidden pane of the inner split is collapsed, and with both
            ' visible the designer layout stays as it is.
            If My.Settings.actionvisible = False And My.Settings.libvisible = False Then
                SplitContainer1.Panel2Collapsed = True
            ElseIf My.Settings.actionvisible = False Then
                SplitContainer2.Panel1Collapsed = True
            ElseIf My.Settings.libvisible = False Then
                SplitContainer2.Panel2Collapsed = True
            End If
            If My.Settings.statstripvisible = False Then statuser.Visible = False
            If My.Settings.toolstripvisible = False Then MainToolStrip.Visible = False
            ' The menu checks mirror the stored flags, so the toggle handlers below start from the
            ' loaded state.
            milibrary.Checked = My.Settings.libvisible
            StatusStripMenuItem.Checked = My.Settings.statstripvisible
            mitbar.Checked = My.Settings.toolstripvisible
            miactions.Checked = My.Settings.actionvisible
            ' Command() is the raw argument string. Quotation marks are stripped so that a quoted
            ' path containing spaces opens. Any read failure falls to the Catch, which shows the
            ' message and closes the window.
            If Not Command() = "" Then
                EditorText.Text = My.Computer.FileSystem.ReadAllText(Replace(Command(), Chr(34), ""))
                StatusLabel.Text = "Opened new File"
                Me.Text = Replace(Command(), Chr(34), "") & " - LanriDex"
                savepath = Replace(Command(), Chr(34), "")
                highlight()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try
    End Sub
    Private Sub save()
        ' Both branches write the whole text with append set to False, so the file is replaced
        ' rather than added to.
        Try
            words = EditorText.Text
            StatusLabel.Text = "Saving..."
            If Not savepath = "" Then
                Dim writer As System.IO.StreamWriter
                writer = My.Computer.FileSystem.OpenTextFileWriter(savepath, False)
                writer.Write(words)
                writer.Close()
                StatusLabel.Text = "Saved."
            Else
                SaveDialog.CheckPathExists = True
                SaveDialog.Title = "Save File:"
                ' FileName is cleared first because the dialog's result is never checked. A name
                ' that is still empty after the call is how a cancel is detected.
                SaveDialog.FileName = ""
                SaveDialog.Filter = "LOLScript File (*.lols)|*.lols|All files (*.*)|*.*"
                SaveDialog.ShowDialog()
                If Not SaveDialog.FileName = "" Then
                    StatusLabel.Text = "Saved."
                    ' The chosen path is kept, so later saves write there without asking. The
                    ' window title is left as it was.
                    savepath = SaveDialog.FileName
                    Dim writer As System.IO.StreamWriter
                    writer = My.Computer.FileSystem.OpenTextFileWriter(savepath, False)
                    writer.Write(words)
                    writer.Close()
                Else
                    StatusLabel.Text = "Save Cancelled"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        IdleTimer.Enabled = True
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        save()
        IdleTimer.Enabled = True
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Select Case MsgBox("Do you want to save?", MsgBoxStyle.YesNoCancel)
            Case vbYes
                'puts the information in the text box into the string
                save() 'saves
                ' A cancelled save leaves no path, and then nothing is opened over the unsaved text.
                If savepath = "" Then Exit Sub
                StatusLabel.Text = "Shown file opener"
                IdleTimer.Enabled = True
                ' CheckFileExists stops the dialog from accepting names of files that are not
                ' there, so ReadAllText receives an existing path.
                OpenFileDialog1.CheckFileExists = True
                OpenFileDialog1.Title = "Open File:"
                OpenFileDialog1.Multiselect = False
                OpenFileDialog1.FileName = ""
                ' The pattern *.lol* matches .lols and .lolz, along with any other extension
                ' starting with lol.
                OpenFileDialog1.Filter = "LOLScript Files (*.lols/lolz)|*.lol*|All files (*.*)|*.*"
                OpenFileDialog1.ShowDialog()
                If Not OpenFileDialog1.FileName = "" Then
                    EditorText.Text = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName)
                    StatusLabel.Text = "Opened new File"
                    Me.Text = OpenFileDialog1.FileName & " - LanriDex"
                    savepath = OpenFileDialog1.FileName
                End If
            ' No discards the current text without saving, then runs the same open sequence as
            ' Yes.
            Case vbNo
                StatusLabel.Text = "Shown file opener"
                IdleTimer.Enabled = True
                OpenFileDialog1.CheckFileExists = True
                OpenFileDialog1.Title = "Open File:"
                OpenFileDialog1.Multiselect = False
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "LOLScript Files (*.lols/lolz)|*.lol*|All files (*.*)|*.*"
                OpenFileDialog1.ShowDialog()
                If Not OpenFileDialog1.FileName = "" Then
                    EditorText.Text = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName)
                    StatusLabel.Text = "Opened new File"
                    Me.Text = OpenFileDialog1.FileName & " - LanriDex"
                    savepath = OpenFileDialog1.FileName
                End If
            Case vbCancel
                StatusLabel.Text = "Canceled Open"
        End Select
        ' Runs in every case but a cancelled save, including Cancel, to recolour whatever is now
        ' in the box.
        highlight()
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        'puts the information in the text box into the string
        words = EditorText.Text
        SaveDialog.CheckPathExists = True
        SaveDialog.Title = "Save File:"
        SaveDialog.FileName = ""
        SaveDialog.Filter = "LOLScript Files (*.lols/lolz)|*.lol*|All files (*.*)|*.*"
        ' As in save, the dialog result is ignored, and an empty FileName after the call stands
        ' for a cancel.
        SaveDialog.ShowDialog()
        StatusLabel.Text = "Save File as..."
        If Not SaveDialog.FileName = "" Then
            Try
                Dim writer As System.IO.StreamWriter
                writer = My.Computer.FileSystem.OpenTextFileWriter(SaveDialog.FileName, False)
                writer.Write(words)
                writer.Close()
                ' The title changes only after a successful write.
                Me.Text = SaveDialog.FileName & " - LanriDex"
                StatusLabel.Text = "Saved"
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' This runs whether or not a file was chosen. A cancelled dialog therefore empties
        ' savepath, and the next save asks again. After a failed write, savepath still holds the
        ' chosen name.
        savepath = SaveDialog.FileName
        IdleTimer.Enabled = True
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click, CutToolStripButton.Click, cutitem.Click
        EditorText.Cut()
        StatusLabel.Text = "Cut"
        IdleTimer.Enabled = True
        highlight()
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click, CopyToolStripButton.Click, copyitem.Click
        EditorText.Copy()
        StatusLabel.Text = "Copied"
        IdleTimer.Enabled = True
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click, PasteToolStripButton.Click, pasteitem.Click
        ' Requests the plain-text clipboard format, so pasted formatting is dropped and highlight
        ' then applies its own colours.
        EditorText.Paste(DataFormats.GetFormat(DataFormats.Text))
        StatusLabel.Text = "Pasted"
        IdleTimer.Enabled = True
        highlight()
    End Sub
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        EditorText.SelectAll()
        StatusLabel.Text = "All selected"
        IdleTimer.Enabled = True
    End Sub
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        EditorText.Undo()
        StatusLabel.Text = "Undone"
        IdleTimer.Enabled = True
        highlight()
    End Sub
    ''' <summary>
    ''' KeyPress fires before the typed character is inserted. Each recolour therefore reflects the
    ''' text as it was before this key.
    ''' </summary>
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EditorText.KeyPress
        highlight()
    End Sub
    ''' <summary>
    ''' Rebuilds the box's plain text as an RTF string and reassigns it, so any earlier formatting
    ''' is discarded on each call. Colour indices follow the table written below: 1 red, 2 blue, 3
    ''' green, 4 brown, 5 grey, 6 a steel blue. The replacements run in order on the growing string,
    ''' so a later rule can match text that an earlier rule has already wrapped.
    ''' </summary>
    Sub highlight()
        ' Assigning Rtf below replaces the whole content and moves the caret, so the caret
        ' position and the selection length are kept here and put back at the end.
        Dim selstart As Integer = EditorText.SelectionStart
        Dim sellength As Integer = EditorText.SelectionLength
        Dim rtf As String = EditorText.Text
        Dim hasstdio As Boolean = False
        ' Tested on the raw text before any markup is added. The I/O keywords further down are
        ' coloured only when this exact phrase, question mark included, is present.
        If rtf.Contains("CAN HAS STDIO?") Then hasstdio = True
        rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Lucida Sans Unicode;}}{\colortbl ;\red255\green0\blue0;\red0\green0\blue255;\red0\green128\blue0;\red165\green42\blue42;\red128\green128\blue128;\red50\green100\blue180;}\viewkind4\uc1\pard\f0\fs18 " & rtf & "}"
        ' Quoted text gets colour 3. A space followed by a quote gets \cf3 inserted before it, and
        ' a quote followed by a space gets \cf0 inserted after it. A quote at the start or end of
        ' a line gets no marker on that side.
        rtf = Replace(rtf, " " & Chr(34), "\cf3 " & " " & Chr(34))
        rtf = Replace(rtf, Chr(34) & " ", Chr(34) & " \cf0")
        rtf = Replace(rtf, "\cf2 ", "")
        rtf = Replace(rtf, "\cf0 ", "")
        ' Each line feed becomes \par preceded by \cf0, so colour never carries past a line end.
        ' This is what ends the grey comment colour started by the BTW rule at the end.
        rtf = Replace(rtf, Chr(10), "\cf0 \par ")
        ' Each keyword rule wraps every match in \cf2 and \cf0. Replace matches substrings with no
        ' regard to word boundaries, so keywords inside longer words or quoted strings are wrapped
        ' too.
        rtf = Replace(rtf, "I HAS A", "\cf2 I HAS A\cf0 ")
        rtf = Replace(rtf, "BBR", "\cf2 BBR\cf0 ")
        rtf = Replace(rtf, "CYA", "\cf2 CYA\cf0 ")
        rtf = Replace(rtf, "YARLY", "\cf2 YARLY\cf0 ")
        rtf = Replace(rtf, "MEBBE", "\cf2 MEBBE\cf0 ")
        rtf = Replace(rtf, "NOWAY", "\cf2 NOWAY\cf0 ")
        rtf = Replace(rtf, "IZ", "\cf2 IZ\cf0 ")
        rtf = Replace(rtf, "ITZ", "\cf2 ITZ\cf0 ")
        rtf = Replace(rtf, "IM IN YR", "\cf2 IM IN YR\cf0 ")
        rtf = Replace(rtf, "IM OUTTA YR", "\cf2 IM OUTTA YR\cf0 ")
        rtf = Replace(rtf, "KTHX", "\cf2 KTHX\cf0 ")
        rtf = Replace(rtf, "MINVSN", "\cf2 MINVSN\cf0 ")
        rtf = Replace(rtf, "!!", "\cf2 !!\cf0 ")
        ' Spaces on both sides keep N from matching inside other words.
        rtf = Replace(rtf, " N ", "\cf2  N \cf0 ")
        rtf = Replace(rtf, " ANDZ ", "\cf2  ANDZ \cf0 ")
        rtf = Replace(rtf, "\cf6 ", "")
        rtf = Replace(rtf, "HAI", "\cf6 HAI\cf0 ")
        ' KTHX was already wrapped above, so KTHXBYE arrives here as \cf2 KTHX\cf0 BYE. Matching
        ' that form recolours the whole word with colour 6. KTHXCYA is handled the same way two
        ' lines down.
        rtf = Replace(rtf, "\cf2 KTHX\cf0 BYE", "\cf6 KTHXBYE\cf0 ")
        rtf = Replace(rtf, "CODE", "\cf6 CODE\cf0 ")
        rtf = Replace(rtf, "\cf2 KTHX\cf0 CYA", "\cf6 KTHXCYA\cf0 ")
        rtf = Replace(rtf, "PWNS", "\cf6 PWNS\cf0 ")
        rtf = Replace(rtf, "DO", "\cf6 DO\cf0 ")
        rtf = Replace(rtf, "CAN HAS STDIO?", "\cf6 CAN HAS STDIO?\cf0 ")
        If hasstdio = True Then
            ' Brown (colour 4) marks the standard I/O words.
            rtf = Replace(rtf, "VISIBLE", "\cf4 VISIBLE\cf0 ")
            rtf = Replace(rtf, "GIMMEH", "\cf4 GIMMEH\cf0 ")
            rtf = Replace(rtf, "LOL", "\cf4 LOL\cf0 ")
            rtf = Replace(rtf, "WIPEZMEH", "\cf4 WIPEZMEH\cf0 ")
            rtf = Replace(rtf, "MEHTEXT", "\cf4 MEHTEXT\cf0 ")
        End If
        rtf = Replace(rtf, "LIEK", "\cf2 LIEK\cf0 ")
        rtf = Replace(rtf, "LIKE", "\cf2 LIKE\cf0 ")
        rtf = Replace(rtf, "UP", "\cf2 UP\cf0 ")
        rtf = Replace(rtf, "BIGGER THAN", "\cf2 BIGGER THAN\cf0 ")
        rtf = Replace(rtf, "BIGR THAN", "\cf2 BIGR THAN\cf0 ")
        rtf = Replace(rtf, "SMLR THAN", "\cf2 SMLR THAN\cf0 ")
        rtf = Replace(rtf, "SMALLER THAN", "\cf2 SMALLER THAN\cf0 ")
        rtf = Replace(rtf, "SAME", "\cf2 SAME\cf0 ")
        ' The DO rule above has already split DOWN, so its marked form is matched here.
        rtf = Replace(rtf, "\cf6 DO\cf0 WN", "\cf2 DOWN\cf0 ")
        rtf = Replace(rtf, "NERFZ", "\cf2 NERFZ\cf0 ")
        rtf = Replace(rtf, "TIEMZ", "\cf2 TIEMZ\cf0 ")
        rtf = Replace(rtf, "MULTIPLIEZ", "\cf2 MULTIPLIEZ\cf0 ")
        rtf = Replace(rtf, "TIMEZ", "\cf2 TIMEZ\cf0 ")
        rtf = Replace(rtf, "TIMES", "\cf2 TIMES\cf0 ")
        rtf = Replace(rtf, "OVER", "\cf2 OVER\cf0 ")
        rtf = Replace(rtf, "DIVIDEZ", "\cf2 DIVIDEZ\cf0 ")
        rtf = Replace(rtf, "LIEK", "\cf2 LIEK\cf0 ")
        ' BTW turns the rest of its line grey. No \cf0 is added here because the \cf0 placed
        ' before the next \par closes it.
        rtf = Replace(rtf, "BTW", "\cf5 BTW")
        EditorText.Rtf = rtf
        EditorText.SelectionStart = selstart
        EditorText.SelectionLength = sellength
    End Sub
    Private Sub ExecuteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteToolStripMenuItem.Click
        StatusLabel.Text = "Writing File..."
        Dim writer As System.IO.StreamWriter
        ' The text goes to a fixed file in the Documents folder and is overwritten on each run.
        ' This write is outside any Try, so a failure propagates out of the handler before the
        ' form is disabled.
        writer = My.Computer.FileSystem.OpenTextFileWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\LanriDex_file.lols", False)
        writer.Write(EditorText.Text)
        writer.Close()
        StatusLabel.Text = "Executing..."
        ' The window stays disabled while the blocking Shell call waits, so nothing can be edited
        ' during the run.
        Me.Enabled = False
        ' Wait is True, so this blocks until the interpreter exits. The path is quoted in case the
        ' Documents folder contains spaces.
        ' An interpreter that cannot be started is reported, and the copy is still deleted below.
        Try
            Shell(My.Application.Info.DirectoryPath & "\LOLEXE.exe " & Chr(34) & My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\LanriDex_file.lols" & Chr(34), AppWinStyle.NormalFocus, True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The temporary copy is removed whether or not the interpreter ran.
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\LanriDex_file.lols") Then
            My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\LanriDex_file.lols")
        End If
        Me.Enabled = True
        StatusLabel.Text = "Execution Ended"
        IdleTimer.Enabled = True
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub LOLEXEHelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LOLEXEHelpToolStripMenuItem.Click, HelpToolStripButton.Click
        Try
            ' Starts the interpreter with no file argument. A failure to start is shown in a
            ' message box instead of being raised.
            Shell(My.Application.Info.DirectoryPath & "\LOLEXE.exe", AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("Made by Sam Porter, (c) copyright 2008, LanriDex and LOLEXE version 1.0", MsgBoxStyle.OkOnly, "About")
    End Sub

    Private Sub ToolbarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitbar.Click
        ' The item's checked state is stored at once and applied to the toolbar.
        My.Settings.toolstripvisible = mitbar.Checked
        My.Settings.Save()
        MainToolStrip.Visible = mitbar.Checked
    End Sub

    Private Sub ActionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miactions.Click
        My.Settings.actionvisible = miactions.Checked
        My.Settings.Save()
        ' The settings were updated just above, so both flags carry their new values here. For
        ' example, unchecking actions while the library is shown takes the second branch: it
        ' collapses the inner split's first panel and reopens the outer and inner second panels.
        If My.Settings.actionvisible = False And My.Settings.libvisible = False Then
            SplitContainer1.Panel2Collapsed = True
        ElseIf My.Settings.actionvisible = False And My.Settings.libvisible = True Then
            SplitContainer2.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            SplitContainer2.Panel2Collapsed = False
        ElseIf My.Settings.libvisible = False And My.Settings.actionvisible = True Then
            SplitContainer2.Panel2Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            SplitContainer2.Panel1Collapsed = False
        Else
            SplitContainer1.Panel2Collapsed = False
            SplitContainer2.Panel1Collapsed = False
            SplitContainer2.Panel2Collapsed = False
        End If
    End Sub

    Private Sub LanguageLibraryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles milibrary.Click
        My.Settings.libvisible = milibrary.Checked
        My.Settings.Save()
        ' This is the same four-way layout choice as the actions toggle, with the library flag
        ' freshly updated. For example, unchecking both collapses the outer split's second panel
        ' and leaves the inner panels' settings untouched.
        If My.Settings.actionvisible = False And My.Settings.libvisible = False Then
            SplitContainer1.Panel2Collapsed = True
        ElseIf My.Settings.actionvisible = False And My.Settings.libvisible = True Then
            SplitContainer2.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            SplitContainer2.Panel2Collapsed = False
        ElseIf My.Settings.libvisible = False And My.Settings.actionvisible = True Then
            SplitContainer2.Panel2Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            SplitContainer2.Panel1Collapsed = False
        Else
            SplitContainer1.Panel2Collapsed = False
            SplitContainer2.Panel1Collapsed = False
            SplitContainer2.Panel2Collapsed = False
        End If
    End Sub

    Private Sub StatusStripToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusStripMenuItem.Click
        ' Stored and applied immediately, like the toolbar toggle.
        My.Settings.statstripvisible = StatusStripMenuItem.Checked
        My.Settings.Save()
        statuser.Visible = StatusStripMenuItem.Checked
    End Sub
End Class
