' Runs script files, or single typed lines, from the console. Main hands a command-line path to
' prepare, or opens a prompt whose RUN mode feeds each typed line to subexe with all libraries on.
' prepare reads the file into the module-level wholetext and a local store array, indexing named
' CODE blocks by start and end line and by optional PWNS action names, then passes store to
' execute. execute reads CAN HAS library switches and APPVAR globals from the header, compacts the
' body and calls subexe. subexe walks lines until the sentinel "@>>EOF<<@", KTHXBYE or the shared
' GTFO flag, recursing for loops, taken branches and blocks run through findanddo, with getval,
' setval, domath, writertextdetector and compare working on parallel name and value arrays.
Imports System.IO

Module LolInterpreter
    'this console application is apart of the LOLEXE program, the interepreter of EXELOLCODE
    'This console app IS ONLY AN ADDITION TO THE NORMAL GUI
    'Therefore there is no way for it to be called if you just double click it: You must be using the .lol to console application
    'Originally this code was going to be added inline, but seeing as I wanted to keep continuity with the GUI version (in case someone uses it in a forum for instance)
    'I felt it was needed
    Dim vars As Integer = 0
    Dim backup(20) As Integer
    Dim stramt As Integer = 0
    ''' <summary>
    ''' Header globals from APPVAR lines: a name here and its value in strvar share an index,
    ''' counted from 1 by vars, so slot 0 stays empty. execute passes both arrays to subexe and
    ''' findanddo passes them again, so body declarations and called blocks write into these same
    ''' arrays.
    ''' </summary>
    Dim strname(9999) As String
    Dim strvar(9999) As String
    ''' <summary>
    ''' Shared stop flag, set by GTFO, DIE or a failed MINVSN check. Every subexe loop and every
    ''' loop repetition tests it, and nothing here sets it back to False, so once set it ends all
    ''' remaining code, including each later line typed in RUN mode.
    ''' </summary>
    Dim GTFO As Boolean = False
    ''' <summary>
    ''' Library switches read by execute and subexe: indices 0 to 5 turn on, in order, the stdio,
    ''' filez, interwebz, MiscCommands, NewCommands and stringz replacer and check calls. execute
    ''' sets them from CAN HAS lines, and RUN mode sets all of them for each typed line.
    ''' </summary>
    Dim canhave(6) As Boolean
    ''' <summary>
    ''' Raw file lines as read by prepare, with a single space at index 0 and file line n at index
    ''' n. execute compacts its own copy, but this array keeps the original numbering, which is why
    ''' the dostart and doend indices used by findanddo still point at the right lines.
    ''' </summary>
    Dim wholetext(99999) As String
    ''' <summary>
    ''' Break flags, one per loop run, indexed by the number subexe takes from ttloops. A flag is
    ''' only ever set to True; every run of a loop, even the same source loop entered again, gets a
    ''' fresh number, so a flag left True does not affect later runs.
    ''' </summary>
    Dim looper(9999999) As Boolean
    ''' <summary>
    ''' Running count of loop runs; subexe adds one on each IM IN YR it executes. Example: if the
    ''' outer loop takes 1, an inner loop entered on each of three outer passes takes 2, 3 and 4.
    ''' </summary>
    Dim ttloops As Integer = 0
    ''' <summary>
    ''' CODE blocks found by prepare, indexed from 1 by doamt: the block name, the wholetext index
    ''' of its CODE line, and the index of the next KTHXCYA line. A KTHXCYA closes whichever block
    ''' was opened most recently.
    ''' </summary>
    Dim donames(100) As String
    Dim dostart(100) As Integer
    Dim doend(100) As Integer
    ''' <summary>
    ''' PWNS action names, indexed from 1 by actionamt; actions maps each one to the block index it
    ''' names, so findanddo can run a block under a second name, such as EPIC FAIL, which execute
    ''' looks for when an error occurs.
    ''' </summary>
    Dim actions(100) As Integer
    Dim actionname(100) As String
    Dim doamt As Integer
    Dim actionamt As Integer
    ''' <summary>
    ''' Starts as the raw command line and is replaced by prepare with the unquoted path of the
    ''' opened file.
    ''' </summary>
    Public Location As String = Command()
    Dim other As New helper
    ''' <summary>
    ''' Picks one of three paths from the command line: a RENRITRO prefix hands off to the editor,
    ''' any other non-empty text is taken as a script path, and an empty command line opens the
    ''' interactive prompt.
    ''' </summary>
    Sub Main()
        Console.Title = "LOLEXE 1.0"
        ' A command line starting with RENRITRO launches the editor from the program folder with the
        ' rest of the arguments, minus the first RENRITRO, and exits.
        Dim bye As Boolean = Command.StartsWith("RENRITRO") And Not Command() = "" 'Startup LanriDex
        If bye Then
            Try
                Console.WriteLine("Starting LanriDex...")
                ' If the launch throws, the message stays until a key is pressed, and control then
                ' falls through to the path branch below with the same command line.
                Shell(My.Application.Info.DirectoryPath & "\LanriDex.exe " & Replace(Command(), "RENRITRO", "", 1, 1), AppWinStyle.NormalFocus)
                Exit Sub
            Catch ex As Exception
                Console.Write(ex.Message)
                Console.ReadKey()
            End Try
        End If
        bye = Not Command() = ""

        ' prepare strips the quotes that surround a path with spaces. execute catches errors
        ' raised while a script runs, so this handler mostly sees reading failures such as a
        ' missing file.
        If bye Then 'Well, the user wanted to enter a file, right? So go ahead and open it in an instant rather than exercising patients.
            Console.Clear()
            If My.Settings.sloading Then Console.WriteLine("Loading...")
            Try
                prepare(Command())

            Catch ex As Exception
                Console.WriteLine("There was an error:")
                Console.WriteLine(ex.Message)
                Console.WriteLine("Press any key to exit")
                Console.Read()
            End Try
        Else
            Dim EXITT As Boolean = False
            Console.WriteLine("Welcome to LOLEXE 1.0, an interpreter of LOLScript, which is a derivative of LOLCode")
            Console.WriteLine("(c) 2008 Sam Rivera.")
            Console.WriteLine("Type HELP for an index of commands.")
            ' Each pass reads one command. Commands are matched as whole uppercased lines, except
            ' OPEN, which is found anywhere in the line.
            Do Until EXITT 'Please optimize this, for the love of God
                Console.Write("LOLEXE >>>")
                ' Input is uppercased, so prompt commands and OPEN paths are case-insensitive. The
                ' end of the input counts as EXIT, here and in RUN mode.
                Dim text As String = If(Console.ReadLine(), "EXIT").ToUpper
                Console.WriteLine()
                If text = "HELP" Then
                    Console.WriteLine("OPEN &location- Executes the file at the location &location")
                    Console.WriteLine("EXIT- Exits the application")
                    Console.WriteLine("DTAILS- Shows details about the application")
                    Console.WriteLine("RUN- goes into command line mode, where all libraries are included")
                    Console.WriteLine("SLOADING &boolean- decides whether the application should display ""Loading..."" each time it starts up. Default is FALSE")
                    Console.WriteLine("VSN- Shows the detailed version of LOLEXE")
                    Console.WriteLine("LOCN- Shows the location of the executable of the application")
                ElseIf text = "SLOADING TRUE" Then
                    My.Settings.sloading = True
                    My.Settings.Save()
                    Console.WriteLine("Setting Saved")
                ElseIf text = "SLOADING FALSE" Then
                    My.Settings.sloading = False
                    My.Settings.Save()
                    Console.WriteLine("Setting Saved")
                ElseIf text = "LOCN" Then
                    Console.WriteLine(My.Application.Info.DirectoryPath & "\LOLEXE.exe")
                ElseIf text = "VSN" Then
                    Console.WriteLine("Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.MajorRevision & "." & My.Application.Info.Version.MinorRevision & "." & My.Application.Info.Version.Build)
                ElseIf text = "OPNLOL" Then 'This is only for debugging, as it is very specific to my computer
                    If Debugger.IsAttached Then
                        If My.Computer.FileSystem.FileExists("c:\programming\lol.lolCode") Then
                            Console.Clear()
                            prepare("""c:\programming\lol.lolCode""")
                            EXITT = True
                        Else
                            Console.WriteLine("Command not found")
                        End If
                    Else
                        Console.WriteLine("Command not recognized")
                    End If
                ElseIf text.Contains("OPEN ") Then
                    If My.Computer.FileSystem.FileExists(gettext(text, "OPEN ")) = True Then
                        Try
                            EXITT = True
                            Console.Clear()
                            If My.Settings.sloading Then Console.WriteLine("Loading...")
                            prepare("""" & gettext(text, "OPEN ") & """")

                        Catch ex As Exception
                            Console.WriteLine("There was an error:")
                            Console.WriteLine(ex.Message)
                            Console.WriteLine("Press any key to exit")
                            Console.Read()
                        End Try
                    Else
                        Console.WriteLine("Could not find file: " & gettext(text, "OPEN "))
                    End If
                ElseIf text = "DTAILS" Then
                    Console.WriteLine("This application is VERY strict in its interpretation, commands HAVE to be in UPPERCASE, and even though it supports indentation, the only supported distance between words is one space. I will try to fix this in later versions, but for now, code interpreted here has to comply.")
                ElseIf text = "EXIT" Then
                    EXITT = True
                ElseIf text = "RUN" Then
                    Do Until text = "EXIT"
                        Console.WriteLine()
                        Console.Write("LOLEXE\RUN >>>")
                        text = If(Console.ReadLine(), "EXIT").ToUpper
                        Dim lineprogram() As String = {text, "@>>EOF<<@"}
                        Dim dontmind(10) As String
                        ' All libraries are on while the line runs and off afterwards, so a script
                        ' opened later starts with only the libraries that its own CAN HAS lines
                        ' request.
                        canhave(0) = True
                        canhave(1) = True
                        canhave(2) = True
                        canhave(3) = True
                        canhave(4) = True
                        canhave(5) = True
                        canhave(6) = True
                        ' An error ends only this line, as it would end a script, and the prompt
                        ' goes on.
                        Try
                            subexe(lineprogram, 0, dontmind, dontmind)
                        Catch ex As Exception
                            Console.Write(ex.Message)
                        End Try
                        canhave(0) = False
                        canhave(1) = False
                        canhave(2) = False
                        canhave(3) = False
                        canhave(4) = False
                        canhave(5) = False
                        canhave(6) = False
                    Loop
                Else
                    Console.WriteLine("Command not recognized")
                End If
                Console.WriteLine()
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Reads the file into store and wholetext while indexing CODE blocks, then runs store through
    ''' execute. Each pass examines line a before reading line a + 1, so the seed at index 0 is
    ''' checked first and the last real line is checked on the pass that reaches the end of file.
    ''' Example: CODE GREET PWNS HELLO gives block 1 named GREET and action 1 named HELLO pointing
    ''' to block 1.
    ''' </summary>
    Public Sub prepare(ByVal fileLocation As String)
        Console.CursorVisible = False
        Dim a As Integer
        Dim reader As StreamReader
        Dim store(99999) As String
        a = 0
        ' Every quote is removed, not only an outer pair, so callers can pass the path quoted or
        ' bare.
        fileLocation = Replace(fileLocation, """", "")
        Location = fileLocation
        Console.Title = fileLocation
        reader = New StreamReader(fileLocation)
        wholetext(0) = " "
        Do
            ' Contains is used rather than StartsWith, so an indented CODE or KTHXCYA line still
            ' counts.
            If wholetext(a).Contains("CODE ") Then
                doamt = doamt + 1
                dostart(doamt) = a
                If wholetext(a).Contains(" PWNS ") Then
                    donames(doamt) = gettext(wholetext(a), "CODE ", " PWNS")
                    actionamt = actionamt + 1
                    actionname(actionamt) = gettext(wholetext(a), "PWNS ")
                    actions(actionamt) = doamt
                Else
                    donames(doamt) = gettext(wholetext(a), "CODE ")
                End If
            ElseIf wholetext(a).Contains("KTHXCYA") Then
                doend(doamt) = a
            End If
            a = a + 1
            store(a) = reader.ReadLine()
            wholetext(a) = store(a)
        Loop Until store(a) Is Nothing
        store(a) = "@>>EOF<<@"
        reader.Close()
        execute(store)
    End Sub
    ''' <summary>
    ''' Runs a sentinel-ended line array in two phases: a header scan from index 1 up to a line that
    ''' is exactly HAI, then a body copy that lets each enabled library rewrite a line before subexe
    ''' runs the result with the header globals. Any exception from either phase, including one
    ''' raised by the running script, is handled once at the end.
    ''' </summary>
    Public Sub execute(ByVal text() As String, Optional ByVal exiton As Integer = 0)
        Try
            Dim i As Integer = 1
            ' A HAI line with indentation or trailing text does not match. Without any HAI line
            ' the scan stops at the sentinel, the body loop copies nothing, and no code runs.
            ' Header lines other than CAN HAS and APPVAR, CODE blocks included, are passed over,
            ' so blocks placed here run only when called through findanddo.
            Do Until text(i) = "HAI" Or text(i) Is Nothing Or text(i) = "@>>EOF<<@" 'Searching for beginning of program (" HAI ")
                If text(i).Contains("CAN HAS ") And Not text(i).Contains("BTW") Then
                    ' Example: CAN HAS STDIO? yields STDIO. MOAR and CHEEZBURGER both turn on slot
                    ' 3, and unknown names are ignored. A CAN HAS line without ? makes gettext
                    ' throw.
                    Select Case gettext(text(i), "CAN HAS ", "?")
                        Case "STDIO"
                            canhave(0) = True
                        Case "FILEZ"
                            canhave(1) = True
                        Case "INTERWEBZ"
                            canhave(2) = True
                        Case "MOAR"
                            canhave(3) = True
                        Case "CHEEZBURGER"
                            canhave(3) = True
                        Case "FROMZ"
                            canhave(4) = True
                        Case "STRINGZ"
                            canhave(5) = True
                    End Select
                ElseIf text(i).Contains("APPVAR ") Then
                    vars = vars + 1
                    If text(i).Contains(" ITZ ") Then
                        strname(vars) = gettext(text(i), "APPVAR ", " ITZ ")
                        If text(i).Contains(" N ") Or text(i).Contains("""") Then
                            strvar = setval(strname, strvar, vars, gettext(text(i), "APPVAR ", " ITZ "), writertextdetector(gettext(text(i), " ITZ "), strname, strvar, vars))
                        Else
                            strvar = setval(strname, strvar, vars, gettext(text(i), "APPVAR ", " ITZ "), domath(gettext(text(i), " ITZ"), strname, strvar, vars))
                        End If
                    Else
                        strname(vars) = gettext(text(i), "APPVAR ")
                        strvar(vars) = "NOOB"
                    End If
                End If
                i = i + 1
            Loop
            Dim programlength As Integer = 0 'programlength is the PROGRAM's int, holding the length of the progrma. i is the user's int, holding the current line executed. Exceptions should be caught.
            Do Until text(i) = "@>>EOF<<@" Or text(i) = "KTHXBYE" 'Repeat all the way throught the code, or until end of file or KTHXBYE
                ' programlength never passes i, so copying down only overwrites lines already read.
                ' The HAI line becomes the first body line. Each enabled library may rewrite the line
                ' at programlength before it runs.
                text(programlength) = text(i)
                If canhave(0) = True Then text = stdio.replacer(text, programlength)
                If canhave(1) = True Then text = filez.replacer(text, programlength)
                If canhave(2) = True Then text = interwebz.replacer(text, programlength)
                If canhave(3) = True Then text = MiscCommands.replacer(text, programlength)
                If canhave(4) = True Then text = NewCommands.replacer(text, programlength)
                If canhave(5) = True Then text = stringz.replacer(text, programlength)
                programlength = programlength + 1
                i = i + 1
            Loop
            ' The sentinel goes right after the last copied line. Lines from KTHXBYE on are
            ' dropped, and the uncopied tail still in the array lies past the sentinel, where
            ' subexe stops.
            text(programlength) = "@>>EOF<<@"
            subexe(text, vars, strname, strvar)
        Catch ex As Exception
            If findanddo("EPIC FAIL", True) = False Then
                Console.Write(ex.Message)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' With startat, removes its first occurrence and everything before it; with fromend, keeps
    ''' only the text before the first occurrence of fromend in what is left. Example: gettext("IZ X
    ''' LIEK 3?", "IZ", "?") removes IZ at position 1 to give " X LIEK 3?", then cuts at ? to give "
    ''' X LIEK 3". If either marker is missing, InStr returns 0 and Remove gets a negative argument
    ''' and throws; such errors end up in the handlers of execute or Main.
    ''' </summary>
    Function gettext(ByVal wholeline As String, Optional ByVal startat As String = "", Optional ByVal fromend As String = "") As String 'for isolating the text needed to be read. If a starting string, it gets rid of all that text. if ending stirng, it gets rid of all trext going up to that text
        Dim a As Integer = InStr(wholeline, startat, CompareMethod.Text)
        If Not startat = "" Then
            wholeline = Replace(wholeline, startat, "", 1, 1)
            wholeline = wholeline.Remove(0, a - 1)
        End If
        If Not fromend = "" Then
            a = InStr(wholeline, fromend, CompareMethod.Text)
            wholeline = wholeline.Remove(a - 1, wholeline.Length - (a - 1))
        End If
        Return wholeline
    End Function
    ''' <summary>
    ''' Turns a value expression into text. A lone * prints a blank line at once and yields empty
    ''' text. A quoted piece yields the text between its first two quotes, with each * turned into a
    ''' line break. A bare word yields that variable's value, or empty text if it is undeclared.
    ''' Pieces joined by " N " are handled one at a time and concatenated. Example: "A" N * N X,
    ''' with X holding 5, gives A, a line break, then 5.
    ''' </summary>
    Function writertextdetector(ByVal text As String, ByVal Varnames() As String, ByVal Varvalues() As String, ByVal varamt As Integer) As String
        If text = "*" Then
            Console.WriteLine()
            Return ""
        ElseIf text.Contains("""") And Not text.Contains(" N ") Then
            Return Replace(gettext(text, """", """"), "*", vbNewLine)
        ElseIf Not text.Contains("""") And Not text.Contains(" N ") Then
            Return getval(Varnames, Varvalues, varamt, text)
        ElseIf text.Contains(" N ") Then
            Dim finalout As String = ""
            Dim whattoout As String = ""
            Dim frontvar As Integer = 0
            Do Until text = ""
                If Not text.Contains(" N ") Then
                    If text.Contains("""") Then
                        finalout = finalout & Replace(gettext(text, """", """"), "*", vbNewLine)
                    Else
                        finalout = finalout & getval(Varnames, Varvalues, varamt, text)
                    End If
                    text = ""
                Else
                    ' The first join is marked as " @ ", which has the same length, so cutting at
                    ' its position with text.Length leaves only the leading piece. gettext then
                    ' drops that piece and its join for the next pass.
                    whattoout = Replace(text, " N ", " @ ", 1, 1)
                    frontvar = InStr(whattoout, " @ ", CompareMethod.Text)
                    whattoout = whattoout.Remove(frontvar - 1, text.Length - (frontvar - 1))
                    If whattoout.Contains("""") Then
                        finalout = finalout & Replace(gettext(whattoout, """", """"), "*", vbNewLine)
                    ElseIf whattoout = "*" Then
                        finalout = finalout & vbCrLf
                    Else
                        finalout = finalout & getval(Varnames, Varvalues, varamt, whattoout)
                    End If
                    text = gettext(text, " N ")
                End If
            Loop
            Return finalout
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Runs one sentinel-ended block of lines against the given variable table. Each line is tested
    ''' with Contains in a fixed order and the first matching branch wins, so a line with BTW
    ''' anywhere is skipped before any other keyword is seen. Loop bodies, taken branches and called
    ''' blocks are copied into new arrays and run by recursive calls that share the same name and
    ''' value arrays, while vars, passed by value, counts declarations only for this call and the
    ''' calls it starts.
    ''' </summary>
    Public Sub subexe(ByVal text() As String, ByVal vars As Integer, ByVal Varnames() As String, ByVal Varvalues() As String, Optional ByVal isloop As Boolean = False, Optional ByVal loopnum As Integer = -1) 'Properly optimized
        Dim i As Integer = 0 'Defines i to be the standard int for sub-programming. Loop begins here
        Do Until text(i) = "@>>EOF<<@" Or text(i) = "KTHXBYE" Or GTFO
            ' Slots never filled hold Nothing; turning them into empty text lets the Contains
            ' tests below run on them.
            If text(i) = Nothing Then text(i) = ""
            ' A break line inside a nested conditional sets this loop's flag in a recursive call
            ' that received the same loopnum, so the body run that owns the loop stops at its next
            ' line.
            If isloop Then If looper(loopnum) Then Exit Sub
            If text(i).Contains("BTW") Or text(i).Contains("INVISIBLE") Then
            ElseIf text(i).Contains("PLZ DO") Then
                Dim i2 As Integer = i
                Do Until text(i2).Contains("ERR PWNT")
                    i2 = i2 + 1
                Loop
            ElseIf text(i).Contains("IM IN YR ") Then
                Dim i2 As Integer = i
                Dim currentloops As Integer = 0
                Dim bodylength As Integer = 0
                Dim ifstatements As Integer = 0
                Dim ifholder(999) As Integer
                Dim loopbody(9999) As String
                Dim closedbylol As Boolean = False
                Dim currentifstatement As Integer = 0
                Do Until (text(i2).Contains("IM OUTTA YR ") And currentloops = 0) Or text(i2) = "@>>EOF<<@" Or closedbylol
                    If text(i2).Contains("IM OUTTA YR ") And currentloops > 0 Then
                        currentloops = currentloops - 1
                        currentifstatement = currentifstatement - 1
                    ElseIf text(i2).Contains("KTHX") Then
                        ifstatements = ifstatements - 1
                        currentifstatement = currentifstatement - 1
                    End If
                    i2 = i2 + 1
                    loopbody(bodylength) = text(i2)
                    ' A LOL line closes (length - 1) / 2 levels, so LOL closes one and LOLOL
                    ' closes two. Open inner structures are closed first, innermost first, and if
                    ' levels remain once none are open, collection ends here. Example: LOLOL with
                    ' one open inner conditional closes it, the one level left over closes the
                    ' loop, and the line is rewritten as KTHX so the conditional is still closed
                    ' when the body runs.
                    If text(i2).Contains("LOLOL") Or text(i2) = "LOL" Then
                        Dim levelstoclose As Integer = (text(i2).Length - 1) / 2
                        Do Until levelstoclose = 0 Or currentifstatement = 0
                            currentifstatement = currentifstatement - 1
                            levelstoclose = levelstoclose - 1
                            If ifholder(currentifstatement) = 1 Then ifstatements = ifstatements - 1
                            If ifholder(currentifstatement) = 0 Then currentloops = currentloops - 1
                        Loop
                        If currentloops = 0 Then
                            closedbylol = True
                            ' A single leftover level is replaced by the closer for the kind
                            ' recorded at ifholder(0). More than one is replaced by a LOL string
                            ' that closes that many levels, so three leftover levels give LOLOLOL.
                            If levelstoclose > 0 Then
                                If levelstoclose = 1 Then
                                    If ifholder(0) = 1 Then
                                        loopbody(bodylength) = "KTHX"
                                    ElseIf ifholder(0) = 0 Then
                                        loopbody(bodylength) = "IM OUTTA YR LOOP"
                                    End If
                                Else
                                    levelstoclose = levelstoclose - 1
                                    Dim lol As String = "LOL"
                                    Do Until levelstoclose = 0
                                        levelstoclose = levelstoclose - 1
                                        lol = lol & "OL"
                                    Loop
                                    loopbody(bodylength) = lol
                                End If
                            End If
                        End If
                    End If
                    bodylength = bodylength + 1
                    ' Depth is raised after the line is stored, so an opener's own closer is
                    ' matched on a later pass.
                    If text(i2).Contains("IM IN YR ") Then
                        currentloops = currentloops + 1
                        ifholder(currentifstatement) = 0
                        currentifstatement = currentifstatement + 1
                    ElseIf text(i2).Contains("IZ ") And text(i2).Contains("?") Then
                        ifstatements = ifstatements + 1
                        ifholder(currentifstatement) = 1
                        currentifstatement = currentifstatement + 1
                    End If
                Loop
                ' Every run of this statement takes a new number, so a break set during an earlier
                ' run does not stop this one.
                Dim thisloop As Integer = ttloops + 1
                ttloops = thisloop
                loopbody(bodylength) = "@>>EOF<<@"
                ' The body repeats until a break line sets looper(thisloop), or until GTFO is set.
                Do Until looper(thisloop) = True Or GTFO
                    subexe(loopbody, vars, Varnames, Varvalues, True, thisloop)
                Loop
                ' i rests on the closing line, and the increment at the end of the pass moves past
                ' it.
                i = i2
                'End loop        Optimized
            ElseIf text(i).Contains("IZ ") And text(i).Contains("?") And Not text(i).Contains("MEBBE") And Not text(i).Contains("WTF") Then 'Is it an if statement? Could be either ORLY or normal if...
                'If ORLY, make sure it has a yarly and/or noway. I stronly doubt anyone will use Elseif, so I won't worry about that. isn't in normal if. (Checks only oto mebbe because there is no mebbe in normal if)
                'If it DOES have a yarly/noway, go down until end of orly to read through any other nested ifs or inner loops in utill you reach the end of the orly If and print it. If it doesn't, then everything else is read like normal if
                Dim condition As String = gettext(text(i), "IZ", "?")
                ' Example: IZ X LIEK 3 ORLY? gives " X LIEK 3 ORLY", and cutting at ORLY leaves "
                ' X LIEK 3"; compare drops the leading space.
                Dim isorly As Boolean = condition.Contains(" ORLY")
                If isorly Then condition = gettext(condition, "", " ORLY")
                ' Without YARLY on the next line this is a one-line conditional. When the
                ' condition holds, the text after "? " runs as its own program in the same loop
                ' context, so a break inside it still reaches the enclosing loop. A true condition
                ' needs that "? ": a line ending in ? makes gettext throw.
                If Not text(i + 1).Contains("YARLY") Then   'does NOT have a yarly
                    Dim isthetruecheck As Boolean = compare(condition, Varnames, Varvalues, vars)
                    If isthetruecheck Then
                        Dim lineprogram(1) As String
                        lineprogram(0) = gettext(text(i), "? ")
                        lineprogram(1) = "@>>EOF<<@"
                        subexe(lineprogram, vars, Varnames, Varvalues, isloop, loopnum)
                    End If
                Else 'has a yarly: is an orly
                    ' The ORLY form. ifyarlycounter tracks nested ORLY blocks: an IZ ... ? line
                    ' whose next line holds YARLY raises it and each KTHX lowers it, so -1 marks
                    ' this block's own KTHX. currentlynested tracks loops, so MEBBE and NOWAY
                    ' lines count only at depth zero.
                    Dim orlybase As Integer = i
                    Dim truth As Boolean = False
                    Dim yarly As Boolean = False
                    Dim ifyarlycounter As Integer = 0
                    Dim currentlynested As Integer = 0
                    Dim makepart As Integer = 0
                    ' A true condition leaves i on the YARLY line. Otherwise the scan moves i to
                    ' the first depth-zero MEBBE whose condition holds or the first NOWAY, and the
                    ' taken branch starts on the line after it. If the scan reaches this block's
                    ' KTHX first, nothing runs and i stays on the KTHX.
                    If compare(condition, Varnames, Varvalues, vars) Then
                        truth = True
                        i = i + 1
                    Else
                        Do
                            i = i + 1
                            If text(i).Contains("IZ ") And text(i).Contains("?") And text(i + 1).Contains("YARLY") Then ifyarlycounter = ifyarlycounter + 1
                            If text(i).Contains("IM IN YR ") Then currentlynested = currentlynested + 1
                            If text(i).Contains("KTHX") Then ifyarlycounter = ifyarlycounter - 1
                            If text(i).Contains("IM OUTTA YR") Then currentlynested = currentlynested - 1
                            If ifyarlycounter = -1 Or text(i) = "@>>EOF<<@" Then
                                Exit Do
                            End If
                            If ifyarlycounter = 0 And currentlynested = 0 Then
                                If text(i).Contains("MEBBE ") Then
                                    ' Example: MEBBE IZ Y LIEK 2? becomes " IZ Y LIEK 2?", then "
                                    ' Y LIEK 2?", then " Y LIEK 2".
                                    Dim mebbecondition As String = gettext(text(i), "MEBBE")
                                    mebbecondition = Replace(mebbecondition, " IZ", "")
                                    If (mebbecondition.Contains("?")) Then mebbecondition = gettext(mebbecondition, "", "?")
                                    If compare(mebbecondition, Varnames, Varvalues, vars) Then
                                        truth = True
                                        Exit Do
                                    End If
                                End If
                                If text(i).Contains("NOWAY") Then
                                    truth = True
                                    Exit Do
                                End If
                            End If
                        Loop
                    End If
                    ' Copies the taken branch into thingstodo up to and including the line that
                    ' ends it: this block's KTHX, a MEBBE or NOWAY at depth zero, or the sentinel.
                    ' The copy runs in the current loop context. Then, unless copying already
                    ' stopped at the KTHX, i is moved on to it so the remaining branches are
                    ' skipped.
                    If truth Then
                        makepart = 0
                        Dim thingstodo(9999) As String
                        Do
                            i = i + 1
                            thingstodo(makepart) = text(i)
                            makepart = makepart + 1
                            If text(i).Contains("IZ ") And text(i).Contains("?") And text(i + 1).Contains("YARLY") Then ifyarlycounter = ifyarlycounter + 1
                            If text(i).Contains("IM IN YR ") Then currentlynested = currentlynested + 1
                            If text(i).Contains("KTHX") Then ifyarlycounter = ifyarlycounter - 1
                            If text(i).Contains("IM OUTTA YR") Then currentlynested = currentlynested - 1
                            If ifyarlycounter = -1 Or text(i) = "@>>EOF<<@" Then Exit Do
                            If ifyarlycounter = 0 And currentlynested = 0 Then
                                If text(i).Contains("MEBBE ") Then Exit Do
                                If text(i).Contains("NOWAY") Then
                                    Exit Do
                                End If
                            End If
                        Loop
                        thingstodo(makepart) = "@>>EOF<<@"
                        subexe(thingstodo, vars, Varnames, Varvalues, isloop, loopnum)
                        If ifyarlycounter <> -1 Then
                            Do
                                i = i + 1
                                If text(i).Contains("IZ ") And text(i).Contains("?") And text(i + 1).Contains("YARLY") Then ifyarlycounter = ifyarlycounter + 1
                                If text(i).Contains("IM IN YR ") Then currentlynested = currentlynested + 1
                                If text(i).Contains("KTHX") Then ifyarlycounter = ifyarlycounter - 1
                                If text(i).Contains("IM OUTTA YR") Then currentlynested = currentlynested - 1
                                If ifyarlycounter = -1 Or text(i) = "@>>EOF<<@" Then
                                    Exit Do
                                End If
                            Loop
                        End If
                    End If

                End If
                'End If and Orly  Optimized
            ElseIf text(i).Contains("MINVSN ") Then
                If My.Application.Info.Version.Major < Convert.ToInt32(gettext(text(i), "MINVSN ")) Then
                    Console.WriteLine("This LOLEXE version is too low to run the code. Please install a newer version.")
                    Console.ReadLine()
                    GTFO = True
                    Exit Sub
                End If
            ElseIf text(i).Contains("BBR") Or text(i).Contains("WAITPLZ") Then 'Check/Shows restarting
                Console.ReadLine()
            ElseIf text(i).Contains("GTFO") Or GTFO Or text(i).Contains("DIE") Then
                GTFO = True
                Exit Sub
            ElseIf text(i).Contains("I HAS A ") Then 'var
                vars = vars + 1
                If text(i).Contains(" ITZ ") Then
                    Varnames(vars) = gettext(text(i), "I HAS A ", " ITZ ")
                    If text(i).Contains(" N ") Or text(i).Contains("""") Then
                        Varvalues = setval(Varnames, Varvalues, vars, gettext(text(i), "I HAS A ", " ITZ "), writertextdetector(gettext(text(i), " ITZ "), Varnames, Varvalues, vars))
                    Else
                        Varvalues = setval(Varnames, Varvalues, vars, gettext(text(i), "I HAS A ", " ITZ "), domath(gettext(text(i), " ITZ"), Varnames, Varvalues, vars))
                    End If
                Else
                    Varnames(vars) = gettext(text(i), "I HAS A ")
                    Varvalues(vars) = "NOOB"
                End If
            ElseIf text(i).Contains("!!") Then 'invar
                If text(i).Contains(" IZ ") Then
                    If text(i).Contains(" N ") Or text(i).Contains("""") Then
                        Varvalues = setval(Varnames, Varvalues, vars, gettext(text(i), "!!", " IZ"), writertextdetector(gettext(text(i), "IZ "), Varnames, Varvalues, vars))
                    Else
                        Varvalues = setval(Varnames, Varvalues, vars, gettext(text(i), "!!", " IZ"), domath(gettext(text(i), "IZ"), Varnames, Varvalues, vars))
                    End If
                Else
                    Dim addtothis As Integer = Convert.ToInt32(getval(Varnames, Varvalues, vars, gettext(text(i), "!!")))
                    If text(i).Contains("-") Then
                        Varvalues = setval(Varnames, Varvalues, vars, gettext(text(i), "!!"), addtothis - 1)
                    Else
                        Varvalues = setval(Varnames, Varvalues, vars, gettext(text(i), "!!"), addtothis + 1)
                    End If
                End If
            ElseIf text(i).Contains("OUTTALOOP") Or text(i).Contains("CYA") Or text(i).Contains("OUTTAYRLOOP") Then
                If isloop Then
                    looper(loopnum) = True
                    Exit Sub
                End If
            ElseIf text(i).Contains("DO ") Or text(i).Contains(">>> ") Then
                findanddo(If(text(i).Contains("DO "), gettext(text(i), "DO "), gettext(text(i), ">>> ")))
            Else
                ' Any other line goes to the enabled libraries in a fixed order, and the first
                ' check that returns True stops the chain. A line that no enabled library accepts
                ' is passed over without a message.
                Dim shortc As Boolean = False
                If canhave(0) Then shortc = stdio.check(Varnames, Varvalues, vars, text(i))
                If canhave(1) And shortc = False Then shortc = filez.check(Varnames, Varvalues, vars, text(i))
                If canhave(2) And shortc = False Then shortc = interwebz.check(Varnames, Varvalues, vars, text(i))
                If canhave(3) And shortc = False Then shortc = MiscCommands.check(Varnames, Varvalues, vars, text(i))
                If canhave(4) And shortc = False Then shortc = NewCommands.check(Varnames, Varvalues, vars, text(i))
                If canhave(5) And shortc = False Then shortc = stringz.check(Varnames, Varvalues, vars, text(i))
            End If
            i = i + 1
        Loop
    End Sub
    ''' <summary>
    ''' Searches names from index 0 through varamt and writes value into the first match, returning
    ''' the array it was given. Example: names Nothing, X, Y with varamt 2 and var Y stop with i at
    ''' 3, so index 2 is written. An unknown name prints a notice and changes nothing.
    ''' </summary>
    Function setval(ByVal Varnames() As String, ByVal Varvalues() As String, ByVal varamt As Integer, ByVal var As String, ByVal value As String) As String()
        Dim i As Integer = 0
        Dim found As Boolean = False
        Do Until i = varamt + 1 Or found
            If Varnames(i) = var Then found = True
            i = i + 1
        Loop
        If Not found Then
            Console.WriteLine("There was an error in the LOLCode: Could not find variable " & var)
            Return Varvalues
        Else
            Varvalues(i - 1) = value
            Return Varvalues
        End If
    End Function
    ''' <summary>
    ''' Same search as setval. An undeclared name gives empty text, which domath and
    ''' writertextdetector cannot tell apart from a variable that holds empty text.
    ''' </summary>
    Function getval(ByVal Varnames() As String, ByVal Varvalues() As String, ByVal varamt As Integer, ByVal var As String) As String
        Dim i As Integer = 0
        Dim found As Boolean = False
        Do Until i = varamt + 1 Or found
            If Varnames(i) = var Then found = True
            i = i + 1
        Loop
        If Not found Then
            Return ""
        Else
            Return Varvalues(i - 1)
        End If
    End Function
    ''' <summary>
    ''' True when Convert.ToInt32 accepts the text, so "12" and "-3" pass while "" and "X" fail.
    ''' Nothing converts to 0 and also passes.
    ''' </summary>
    Function isint(ByVal txt As String)
        Try
            Convert.ToInt32(txt)
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True for any text containing a quote, or equal to a declared name at index 0 through varamt.
    ''' </summary>
    Function isstr(ByVal txt As String, ByVal varamt As Integer, ByVal varnames() As String)
        If txt.Contains("""") Then Return True
        Dim i As Integer = 0
        Dim found As Boolean = False
        Do Until i = varamt + 1 Or found
            If varnames(i) = txt Then found = True
            i = i + 1
        Loop
        If found Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Evaluates a condition by splitting it at the first operator word in the order tested below,
    ''' not in the order the words appear in the text. Each side is built by writertextdetector when
    ''' it has a join or a quote, otherwise by domath with padding spaces. LIEK, SAEM, SAME and LIKE
    ''' test equality as text, NOT and DIFFERENT THAN test inequality, and the size words convert
    ''' both sides to integers. With no operator word the result is Nothing, which callers read as
    ''' False.
    ''' </summary>
    Function compare(ByVal text As String, ByVal Varnames() As String, ByVal Varvalues() As String, ByVal varamt As Integer) As Boolean
        'TO BE USED WITH IF STATEMENTS AND MORE
        Dim comparedto As String = Nothing
        Dim stringcompare As String = Nothing
        ' Example: " X LIEK 3" with X holding 3 gives a left side of " X", trimmed to X, for which
        ' domath returns the stored 3; the right side 3 comes back from domath as 3. Both become
        ' the text 3, so the result is True.
        If text.Contains(" LIEK ") Then
            comparedto = gettext(text, "", " LIEK ")
            stringcompare = gettext(text, "LIEK ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare = comparedto Then Return True
            Return False
        ElseIf text.Contains(" SAEM ") Then
            comparedto = gettext(text, "", " SAEM ")
            stringcompare = gettext(text, " SAEM ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare = comparedto Then Return True
            Return False
        ElseIf text.Contains(" SAME ") Then
            comparedto = gettext(text, "", " SAME ")
            stringcompare = gettext(text, " SAME ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare = comparedto Then Return True
            Return False
        ElseIf text.Contains(" LIKE ") Then
            comparedto = gettext(text, "", " LIKE ")
            stringcompare = gettext(text, " LIKE ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare = comparedto Then Return True
            Return False
        ElseIf text.Contains(" BIGGER THAN ") Then
            comparedto = gettext(text, "", " BIGGER THAN ")
            stringcompare = gettext(text, " BIGGER THAN ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            stringcompare = Convert.ToInt32(stringcompare)
            comparedto = Convert.ToInt32(comparedto)
            If CInt(stringcompare) < CInt(comparedto) Then Return True
            Return False
        ElseIf text.Contains(" SMALLER THAN ") Then
            comparedto = gettext(text, "", " SMALLER THAN ")
            stringcompare = gettext(text, " SMALLER THAN ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            stringcompare = Convert.ToInt32(stringcompare)
            comparedto = Convert.ToInt32(comparedto)
            If CInt(stringcompare) > CInt(comparedto) Then Return True
            Return False
        ElseIf text.Contains(" SMLR THAN ") Then
            comparedto = gettext(text, "", " SMLR THAN ")
            stringcompare = gettext(text, " SMLR THAN ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            stringcompare = Convert.ToInt32(stringcompare)
            comparedto = Convert.ToInt32(comparedto)
            If CInt(stringcompare) > CInt(comparedto) Then Return True
            Return False
        ElseIf text.Contains(" BIGR THAN ") Then
            comparedto = gettext(text, "", " BIGR THAN ")
            stringcompare = gettext(text, " BIGR THAN ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            stringcompare = Convert.ToInt32(stringcompare)
            comparedto = Convert.ToInt32(comparedto)
            If CInt(stringcompare) < CInt(comparedto) Then Return True
            Return False
        ElseIf text.Contains(" NOT ") Then
            comparedto = gettext(text, "", " NOT ")
            stringcompare = gettext(text, " NOT ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(" " & comparedto & " ", Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(" " & stringcompare & " ", Varnames, Varvalues, varamt)
            End If
            If Not stringcompare = comparedto Then Return True
            Return False
        ElseIf text.Contains(" DIFFERENT THAN ") Then
            comparedto = gettext(text, "", " DIFFERENT THAN ")
            stringcompare = gettext(text, " DIFFERENT THAN ")
            If comparedto.StartsWith(" ") Then comparedto = Replace(comparedto, " ", "", 1, 1)
            If comparedto.Contains(" N ") Or comparedto.Contains("""") Then
                comparedto = writertextdetector(comparedto, Varnames, Varvalues, varamt)
            Else
                comparedto = domath(comparedto, Varnames, Varvalues, varamt)
            End If
            If stringcompare.Contains(" N ") Or stringcompare.Contains("""") Then
                stringcompare = writertextdetector(stringcompare, Varnames, Varvalues, varamt)
            Else
                stringcompare = domath(stringcompare, Varnames, Varvalues, varamt)
            End If
            If Not stringcompare = comparedto Then Return True
            Return False
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Evaluates arithmetic written with word operators: UP adds, DOWN and NERFZ subtract, TIEMZ,
    ''' TIMEZ and TIMES multiply, OVER and DIVIDEZ divide, each needing a space on both sides.
    ''' Parentheses are reduced first by recursion. The rest is worked strictly left to right with
    ''' no precedence, so 2 UP 3 TIEMZ 4 gives 5, then 20. The result is an Integer, or the stored
    ''' text when the whole input is one declared variable name.
    ''' </summary>
    Function domath(ByVal text As String, ByVal Varnames() As String, ByVal Varvalues() As String, ByVal varamt As Integer)
        text = Replace(text, " UP ", " + ")
        text = Replace(text, " DOWN ", " - ")
        text = Replace(text, " NERFZ ", " - ")
        text = Replace(text, " TIEMZ ", " * ")
        text = Replace(text, " TIMEZ ", " * ")
        text = Replace(text, " TIMES ", " * ")
        text = Replace(text, " OVER ", " / ")
        text = Replace(text, " DIVIDEZ ", " / ")
        text = Replace(text, "(", "> ")
        text = Replace(text, ")", " <")
        Do Until Not text.Contains(">") And Not text.Contains("<")
            ' Each pass swaps the innermost parenthesised group, now marked as "> ... <", for its
            ' value: the text between the first closer and the last opener before it. Example:
            ' "2 TIEMZ (1 UP 3)" becomes "2 * > 1 + 3 <", then "2 * 4".
            Dim inner As String = gettext(text, "", "<")
            inner = inner.Substring(InStrRev(inner, ">"))
            text = Replace(text, ">" & inner & "<", domath(inner, Varnames, Varvalues, varamt), 1, 1)
        Loop
        Dim lastresult As Object = 0
        Dim leftvar As String
        Dim operation As String
        Dim rightvar As String
        Dim righthand As Integer
        Dim lefthand As Integer
        Dim good As Boolean = False
        ' Trims one space at each end, so padded input from compare can match the integer and name
        ' tests below.
        If text.StartsWith(" ") Then text = Replace(text, " ", "", 1, 1)
        If text.EndsWith(" ") Then text = text.Remove(text.Length - 1, 1)
        If isint(text) = True Then
            lastresult = Convert.ToInt32(text)
        ElseIf getval(Varnames, Varvalues, varamt, text) <> "" Then
            lastresult = getval(Varnames, Varvalues, varamt, text)
        Else
            ' Each pass removes the leading three tokens, left operand, operator and right
            ' operand, each read as the text between the first two spaces, and puts the result
            ' back at the front. Example: " 2 + 3 * 4 " gives 5 and " 5 * 4 ", then 20 with only "
            ' " left, which ends the loop. Operands that are not integers are looked up as
            ' variables.
            text = " " & text & " "
            Do Until text = "" Or lastresult <> 0 Or good
                leftvar = gettext(text, " ", " ")
                text = Replace(text, " " & leftvar, "", 1, 1)
                operation = gettext(text, " ", " ")
                text = Replace(text, " " & operation, "", 1, 1)
                rightvar = gettext(text, " ", " ")
                text = Replace(text, " " & rightvar, "", 1, 1)
                If isint(leftvar) = False Then
                    leftvar = getval(Varnames, Varvalues, varamt, leftvar)
                End If
                If isint(rightvar) = False Then
                    rightvar = getval(Varnames, Varvalues, varamt, rightvar)
                End If
                righthand = Convert.ToInt32(rightvar)
                lefthand = Convert.ToInt32(leftvar)
                Select Case operation
                    Case "+"
                        lefthand = lefthand + righthand
                    Case "-"
                        lefthand = lefthand - righthand
                    Case "*"
                        lefthand = lefthand * righthand
                    ' The quotient is a Double stored into an Integer, so it is rounded to nearest
                    ' with ties to even: 7 OVER 2 gives 4 and 5 OVER 2 gives 2. A zero divisor
                    ' gives infinity, which overflows on that store.
                    Case "/"
                        lefthand = lefthand / righthand
                End Select
                If text = " " Or text = Nothing Then
                    lastresult = lefthand
                    good = True
                End If
                text = " " & lefthand & text
            Loop
        End If
        Return lastresult

    End Function
    ''' <summary>
    ''' Finds a CODE block by its name, or by its PWNS action name when isaction is set, copies its
    ''' lines from wholetext and runs them; returns False if no name matches. The block runs with
    ''' the module's header globals and header count vars rather than the caller's table, so it sees
    ''' APPVAR variables but not ones declared by I HAS A. Example: with two APPVAR globals a block
    ''' sees slots 0 to 2, while a body declaration sits at slot 3.
    ''' </summary>
    Function findanddo(ByVal name As String, Optional ByVal isaction As Boolean = False) As Boolean 'returns true if it did the code, false if didn't
        Dim currentaction As Integer = 0
        If isaction Then
            ' The search stops at the last index even without a match, so the test after it
            ' decides the result; the name must match exactly, including case and spacing.
            Do Until actionname(currentaction) = name Or currentaction = actionamt
                currentaction = currentaction + 1
            Loop
            If actionname(currentaction) = name Then
                currentaction = actions(currentaction)
            Else
                Return False
            End If
        Else
            Do Until donames(currentaction) = name Or currentaction = doamt
                currentaction = currentaction + 1
            Loop
            If Not donames(currentaction) = name Then Return False
        End If
        Dim torun(9999) As String
        Dim counter As Integer = 0
        Dim begin As Integer = dostart(currentaction)
        Dim finish As Integer = doend(currentaction)
        ' Copies from the CODE line up to, but not including, the KTHXCYA line, with the sentinel
        ' right after the last line copied.
        Do Until begin = finish
            torun(counter) = wholetext(begin)
            begin = begin + 1
            counter = counter + 1
        Loop
        torun(counter) = "@>>EOF<<@"
        subexe(torun, vars, strname, strvar)
        Return True
    End Function
End Module
