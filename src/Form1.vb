''' <summary>
''' Drives an animated desktop assistant: a loaded agent character held in c answers spoken commands
''' and label clicks by opening folders, programs and web pages, sending keystrokes to the active
''' window, and speaking replies. Three text boxes hold snippets that crypt scrambles before they
''' are written to three files in the Documents folder, and unscrambles when they are read back on
''' load. Form1_Load must fill the folder paths and user name before the file routines and the
''' greeting use them. A load method must assign c and myChar before addCommands, Follow or any
''' color method runs. The form tracks the character through the agent's move event, and every
''' spoken line passes through speak, which checks a check box on Form2.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Win32 call that synthesizes one key press or release; Desktop pairs each press with a
    ''' release so no key is left held down.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)
    ''' <summary>
    ''' Flag value for dwFlags that marks the event as a key release instead of a press.
    ''' </summary>
    Private Const KEYEVENTF_KEYUP As Integer = &H2
    Private Const VK_LWIN As Integer = &H5B
    ''' <summary>
    ''' One-letter code of the current character: "p", "m", "g", "r" or "b". The matching load
    ''' method sets it, and addCommands and every color method read it to pick voice names and
    ''' highlight colors.
    ''' </summary>
    Public myChar As String
    ''' <summary>
    ''' The currently loaded character. It stays Nothing until a load method assigns it, so handlers
    ''' that call it directly, such as Form1_Click, addCommands, Follow and speak, depend on one
    ''' having run.
    ''' </summary>
    Dim c As AgentObjects.IAgentCtlCharacter
    ''' <summary>
    ''' Holds the last return value of Shell or ShellExecute, converted to text; controlPanel and
    ''' mozilla share it.
    ''' </summary>
    Public rc As String
    ''' <summary>
    ''' Filled by GetFolderPaths; the note files and the documents command build their paths from
    ''' it.
    ''' </summary>
    Public DocumentsPath As String
    Public PicturesPath As String
    Public MusicPath As String
    Public UserName As String

    ''' <summary>
    ''' ANSI entry point of the shell's open call; mozilla uses its return value to tell whether the
    ''' program started.
    ''' </summary>
    Private Declare Function ShellExecute Lib "Shell32.dll" Alias _
   "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As _
   String, ByVal lpFile As String, ByVal lpParameters As String, _
   ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub AxAgent1_ClickEvent(ByVal sender As Object, ByVal e As AxAgentObjects._AgentEvents_ClickEvent) Handles AxAgent1.ClickEvent
        ' Errors are ignored so a click cannot raise an exception out of the agent event.
        On Error Resume Next
        ' Only a button value of 1 brings the form back. Show and Activate both belong to the Then
        ' branch because the colon keeps them on the single-line If.
        If e.button = 1 Then Me.Show() : Me.Activate()
    End Sub

    ''' <summary>
    ''' Opens the personal notes file in Notepad, first creating it with one starter line if it does
    ''' not exist, so Notepad is never pointed at a missing file. This plain-text file is separate
    ''' from the three scrambled MyNotes files.
    ''' </summary>
    Private Sub ReadMyNotes()

        If Not System.IO.File.Exists(DocumentsPath & "\myNotes.txt") Then
            Dim oWrite As System.IO.StreamWriter
            oWrite = System.IO.File.CreateText(DocumentsPath & "\myNotes.txt")
            oWrite.WriteLine("Any text you want!")
            ' Flush and Close release the file before Notepad is started on it.
            oWrite.Flush()
            oWrite.Close()
        End If

        Shell("notepad.exe " & DocumentsPath & "\myNotes.txt", AppWinStyle.NormalFocus)
    End Sub

    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Clicking anywhere on the form brings the character back into view.
        c.Show()
        ' 99 is past the end of short entries, and a TextBox caps SelectionStart at the text
        ' length, so the caret lands at the end of any entry of up to 99 characters.
        TextBox1.SelectionStart = 99
        TextBox2.SelectionStart = 99
        TextBox3.SelectionStart = 99
    End Sub

    ''' <summary>
    ''' Startup order matters: paths and user name come first, then the notes are read and
    ''' immediately rewritten, then the character is loaded before anything calls c.
    ''' </summary>
    Public Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(Me.lblChar, "Choose your character.")
        ToolTip1.SetToolTip(Me.btnSave, "Save text above to your hard drive, encrypted.")
        ToolTip1.SetToolTip(Me.btnRead, "Read text from your hard drive.")
        ToolTip1.SetToolTip(Me.lblExit, "Exit this program.")
        ToolTip1.SetToolTip(Me.lblMyNotes, "Your personal notepad.")
        ToolTip1.SetToolTip(Me.lblZalraLin, "ZalraLin.example website. Get more software here!")
        ToolTip1.SetToolTip(Me.lblMozilla, "Opens Mozilla Firefox, if installed.")

        ' These fill DocumentsPath and UserName, which ReadFile, WriteFile and the greeting in
        ' loadPeedy use.
        GetFolderPaths()
        GetUserName()

        ' If the first file exists, ReadFile loads and deciphers the three files. WriteFile then
        ' scrambles and saves whatever the boxes hold, so the files are rewritten on every start,
        ' or created from the boxes' contents when none existed.
        ReadFile()
        WriteFile()

        ' loadPeedy assigns c and myChar, which c.Show and addCommands need.
        loadPeedy()
        c.Show()
        speak("and welcome to the Peedy and Friends, version 3.1, program")

        ' Registers the voice commands for the character just loaded; AxAgent1_Command dispatches
        ' on the names registered here.
        addCommands()

        lblDate.Text = Format(Now, "Long Date")

        ' Form2 holds the speech check box that speak reads; lblChar and the characters command
        ' also show it.
        Form2.Show()
        Form2.Activate()
        Form2.Focus()

    End Sub

    ''' <summary>
    ''' Unloads every character this form can load. Any Unload that raises an error is skipped by On
    ''' Error Resume Next, and the remaining calls still run.
    ''' </summary>
    Public Sub unloadAgents()
        On Error Resume Next
        AxAgent1.Characters.Unload("peedy")
        AxAgent1.Characters.Unload("genie")
        AxAgent1.Characters.Unload("merlin")
        AxAgent1.Characters.Unload("robby")
        AxAgent1.Characters.Unload("basic")
    End Sub

    ''' <summary>
    ''' Each load method follows the same steps: load the character file, fetch it by name into c,
    ''' set its speech engine, set myChar, place it near the top-right corner, greet the user, and
    ''' highlight lblComputer in the character's color. On a 1920 by 1080 screen the MoveTo target
    ''' is (1536, 108).
    ''' </summary>
    Public Sub loadPeedy()
        AxAgent1.Characters.Load("Peedy", "peedy.acs")
        c = AxAgent1.Characters("peedy")
        c.TTSModeID = "{CA141FD0-AC7F-11D1-97A3-006008273002}"
        myChar = "p"
        c.MoveTo(0.8 * My.Computer.Screen.Bounds.Width, 0.1 * My.Computer.Screen.Bounds.Height)
        c.Show()
        speak("Hi " & UserName & ", name here is Peedy.")
        ' clearGrey resets every link label before lblComputer gets this character's color, the
        ' same color computerColor sets for "p".
        clearGrey()
        lblComputer.BackColor = System.Drawing.Color.ForestGreen
    End Sub

    ''' <summary>
    ''' Same steps as loadPeedy, with code "m" and RoyalBlue. addCommands is not called here, so it
    ''' must run after this method for the new character to get the voice commands and the voice
    ''' name that match myChar.
    ''' </summary>
    Public Sub loadMerlin()
        AxAgent1.Characters.Load("Merlin", "merlin.acs")
        c = AxAgent1.Characters("merlin")
        c.TTSModeID = "{CA141FD0-AC7F-11D1-97A3-006008273002}"
        myChar = "m"
        c.MoveTo(0.8 * My.Computer.Screen.Bounds.Width, 0.1 * My.Computer.Screen.Bounds.Height)
        c.Show()
        speak("Hi " & UserName & ", name here is Merlin.")
        clearGrey()
        lblComputer.BackColor = System.Drawing.Color.RoyalBlue
    End Sub

    Public Sub loadGenie()

        AxAgent1.Characters.Load("Genie", "genie.acs")
        c = AxAgent1.Characters("genie")
        c.TTSModeID = "{CA141FD0-AC7F-11D1-97A3-006008273002}"
        myChar = "g"
        c.MoveTo(0.8 * My.Computer.Screen.Bounds.Width, 0.1 * My.Computer.Screen.Bounds.Height)
        c.Show()
        speak("Hi " & UserName & ", name here is Genie.")
        clearGrey()
        lblComputer.BackColor = System.Drawing.Color.LightBlue


    End Sub

    ''' <summary>
    ''' Same steps with code "r". Robby and Basic both use DarkGray, so the highlight alone does not
    ''' tell them apart.
    ''' </summary>
    Public Sub loadRobby()
        AxAgent1.Characters.Load("Robby", "robby.acs")
        c = AxAgent1.Characters("robby")
        c.TTSModeID = "{CA141FD0-AC7F-11D1-97A3-006008273002}"
        myChar = "r"
        c.MoveTo(0.8 * My.Computer.Screen.Bounds.Width, 0.1 * My.Computer.Screen.Bounds.Height)
        c.Show()
        speak("Hi " & UserName & ", name   Robby.")
        clearGrey()
        lblComputer.BackColor = System.Drawing.Color.DarkGray
    End Sub

    ''' <summary>
    ''' Same steps with code "b".
    ''' </summary>
    Public Sub loadBasic()
        AxAgent1.Characters.Load("Basic", "basic.acs")
        c = AxAgent1.Characters("basic")
        c.TTSModeID = "{CA141FD0-AC7F-11D1-97A3-006008273002}"
        myChar = "b"
        c.MoveTo(0.8 * My.Computer.Screen.Bounds.Width, 0.1 * My.Computer.Screen.Bounds.Height)
        c.Show()
        speak("Hi " & UserName & ", Basic.")
        clearGrey()
        lblComputer.BackColor = System.Drawing.Color.DarkGray
    End Sub

    ''' <summary>
    ''' Clears the character's command list before adding, so a repeat call does not duplicate
    ''' entries. The voice name follows myChar, and any other code leaves the Voice settings as they
    ''' were. Each command uses the same text for its name, caption and spoken phrase, and the name
    ''' is what AxAgent1_Command matches.
    ''' </summary>
    Public Sub addCommands()
        c.Commands.RemoveAll()

        Select Case myChar
            Case "p"
                c.Commands.Voice = "Peedy"
                c.Commands.VoiceCaption = "Peedy"
            Case "m"
                c.Commands.Voice = "Merlin"
                c.Commands.VoiceCaption = "Merlin"
            Case "g"
                c.Commands.Voice = "Genie"
                c.Commands.VoiceCaption = "Genie"
            Case "r"
                c.Commands.Voice = "Robby"
                c.Commands.VoiceCaption = "Robby"
            Case "b"
                c.Commands.Voice = "Basic"
                c.Commands.VoiceCaption = "Basic"
            Case Else

        End Select

        ' Both trailing flags are True, so every command is enabled and visible.
        c.Commands.Add("computer", "computer", "computer", True, True)
        c.Commands.Add("control panel", "control panel", "control panel", True, True)
        c.Commands.Add("documents", "documents", "documents", True, True)
        c.Commands.Add("pictures", "pictures", "pictures", True, True)
        c.Commands.Add("music", "music", "music", True, True)
        c.Commands.Add("internet explorer", "internet explorer", "internet explorer", True, True)
        c.Commands.Add("mozilla", "mozilla", "mozilla", True, True)
        c.Commands.Add("google", "google", "google", True, True)
        c.Commands.Add("my notes", "my notes", "my notes", True, True)
        c.Commands.Add("papa t software", "papa t software", "papa t software", True, True)
        c.Commands.Add("paste 1", "paste 1", "paste 1", True, True)
        c.Commands.Add("paste 2", "paste 2", "paste 2", True, True)
        c.Commands.Add("paste 3", "paste 3", "paste 3", True, True)
        c.Commands.Add("copy", "copy", "copy", True, True)
        c.Commands.Add("paste", "paste", "paste", True, True)
        c.Commands.Add("delete", "delete", "delete", True, True)
        c.Commands.Add("enter", "enter", "enter", True, True)
        c.Commands.Add("refresh", "refresh", "refresh", True, True)
        c.Commands.Add("read clipboard", "read clipboard", "read clipboard", True, True)
        c.Commands.Add("characters", "characters", "characters", True, True)
        c.Commands.Add("hello", "hello", "hello", True, True)
        c.Commands.Add("thank you", "thank you", "thank you", True, True)
        c.Commands.Add("desktop", "desktop", "desktop", True, True)
        c.Commands.Add("close window", "close window", "close window", True, True)
        c.Commands.Add("end program", "end program", "end program", True, True)


    End Sub

    ''' <summary>
    ''' Places the form up and to the left of the character, then pulls the character and the form
    ''' back onto the screen. Example: a character at Left 1000 and a form 400 wide give Me.Left =
    ''' 1000 - 148 = 852. The form position is computed before the character is clamped, so the form
    ''' keeps the position derived from the unclamped character for this call.
    ''' </summary>
    Public Sub Follow()

        Me.Left = c.Left - (0.37 * Me.Width)
        Me.Top = c.Top - (0.12 * Me.Height)
        ' The character may sit at most 12 pixels above the screen top.
        If c.Top < -12 Then c.Top = -12

        ' A character left of 96 pixels is moved to Me.Width - 32, for example 368 for a form 400
        ' wide.
        If c.Left < 96 Then c.Left = Me.Width - 32

        ' When more than 40 percent of the character's width would be past the right edge, it is
        ' moved so that 70 percent of its width is visible.
        If c.Left > My.Computer.Screen.Bounds.Width - (c.Width * 0.6) Then c.Left = My.Computer.Screen.Bounds.Width - (c.Width * 0.7)

        ' When the form would go above the screen, it is pinned to the top and shifted 64 pixels
        ' left.
        If Me.Top < 0 Then Me.Top = 0 : Me.Left = Me.Left - 64

        ' A form off the left edge flips to the character's right side, c.Width / 1.4 past the
        ' character's left edge; the next line then keeps the form inside the right edge.
        If Me.Left < 0 Then Me.Left = c.Left + c.Width / 1.4
        If Me.Left + Me.Width > My.Computer.Screen.Bounds.Width Then Me.Left = My.Computer.Screen.Bounds.Width - Me.Width

    End Sub

    ''' <summary>
    ''' Every spoken reply goes through here, so unchecking CheckBox1 on Form2 silences the
    ''' character while commands still run.
    ''' </summary>
    Public Sub speak(ByVal text As String)
        If Form2.CheckBox1.Checked = False Then Exit Sub
        c.Speak(text)
    End Sub

    ''' <summary>
    ''' Dispatches on the name of the recognised command, which is the first argument given to
    ''' Commands.Add. The color call highlights the matching label before the action runs, just as
    ''' moving over the label would. Any other name falls through Case Else and does nothing.
    ''' </summary>
    Private Sub AxAgent1_Command(ByVal sender As Object, ByVal e As AxAgentObjects._AgentEvents_CommandEvent) Handles AxAgent1.Command
        Select Case CType(e.userInput, AgentObjects.IAgentCtlUserInput).Name
            Case "computer"
                computerColor()
                computer()

            Case "control panel"
                controlpanelColor()
                controlPanel()

            Case "documents"
                documentsColor()
                documents()

            Case "pictures"
                picturesColor()
                pictures()

            Case "music"
                musicColor()
                music()

            Case "internet explorer"
                ieColor()
                IE()

            Case "mozilla"
                mozillaColor()
                mozilla()

            Case "google"
                googleColor()
                google()

            Case "my notes"
                mynotesColor()
                speak("your notes")
                ReadMyNotes()

            Case "papa t software"
                zalralinColor()
                zalralin()

            Case "paste 1"
                speak("paste 1")
                ' The regex wraps each of + ^ % ~ ( ) { } in braces so SendKeys types it literally
                ' instead of reading it as a modifier or group; "a+b" is sent as "a{+}b". The keys
                ' go to whichever window has focus.
                System.Windows.Forms.SendKeys.Send(System.Text.RegularExpressions.Regex.Replace(TextBox1.Text, "[+^%~(){}]", "{$0}"))

            Case "paste 2"
                speak("paste 2")
                System.Windows.Forms.SendKeys.Send(System.Text.RegularExpressions.Regex.Replace(TextBox2.Text, "[+^%~(){}]", "{$0}"))

            Case "paste 3"
                speak("paste 3")
                System.Windows.Forms.SendKeys.Send(System.Text.RegularExpressions.Regex.Replace(TextBox3.Text, "[+^%~(){}]", "{$0}"))

            Case "copy"
                speak("copy")
                ' Sends Ctrl+C to the focused window; paste, delete, enter and refresh likewise
                ' send Ctrl+V, Delete, Enter and F5.
                System.Windows.Forms.SendKeys.Send("^c")

            Case "paste"
                speak("paste")
                System.Windows.Forms.SendKeys.Send("^v")

            Case "delete"
                speak("delete")
                System.Windows.Forms.SendKeys.Send("{delete}")

            Case "enter"
                speak("enter")
                System.Windows.Forms.SendKeys.Send("{enter}")

            Case "refresh"
                speak("refresh")
                System.Windows.Forms.SendKeys.Send("{f5}")

            Case "read clipboard"
                speak("Reading clipboard:")
                ' The clipboard text is spoken as it is, and the check box gate in speak applies
                ' here too.
                speak(Clipboard.GetText)

            Case "characters"
                speak("characters")
                Form2.Show()


            Case "hello"
                speak("Hi!")

            Case "thank you"
                speak("You are welcome.")

            Case "desktop"
                ' Desktop hides this form and sends Win+M.
                Desktop()

            Case "end program"
                endProgram()

            Case "close window"
                closeWindow()

            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' Double-clicking the character runs the same minimise-all as the desktop command.
    ''' </summary>
    Private Sub AxAgent1_DblClick(ByVal sender As Object, ByVal e As AxAgentObjects._AgentEvents_DblClickEvent) Handles AxAgent1.DblClick
        Desktop()
    End Sub

    ''' <summary>
    ''' Hides the form, then presses the Windows key and M and releases them in reverse order, the
    ''' system shortcut that minimises all windows. Errors are ignored, so a failing call does not
    ''' stop the release events that follow.
    ''' </summary>
    Public Sub Desktop()
        On Error Resume Next
        Me.Hide()
        keybd_event(VK_LWIN, 0, 0, 0)
        ' Keys.M converts to the byte parameter as the virtual-key code of M.
        keybd_event(Keys.M, 0, 0, 0)
        keybd_event(Keys.M, 0, KEYEVENTF_KEYUP, 0)
        keybd_event(VK_LWIN, 0, KEYEVENTF_KEYUP, 0)
    End Sub

    Private Sub lblComputer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblComputer.Click
        computer()
    End Sub

    ''' <summary>
    ''' Asks Process.Start to open the given shell namespace path, then shows the character again.
    ''' </summary>
    Public Sub computer()
        speak("computer")
        System.Diagnostics.Process.Start("::{20d04fe0-3aea-1069-a2d8-08002b30309d}")
        c.Show()
    End Sub

    Private Sub lblControlPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblControlPanel.Click
        controlPanel()
    End Sub

    Public Sub controlPanel()
        speak("control panel")
        ' Shell starts the program and returns its process ID, which is stored in rc as text.
        rc = Shell("control.exe", AppWinStyle.NormalFocus)
    End Sub

    Private Sub lblDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDocuments.Click
        documents()
    End Sub

    ''' <summary>
    ''' Process.Start opens a folder path through the shell; pictures and music work the same way
    ''' with their own paths.
    ''' </summary>
    Public Sub documents()
        speak("documents")
        System.Diagnostics.Process.Start(DocumentsPath)
    End Sub

    Private Sub lblPictures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPictures.Click
        pictures()
    End Sub

    Public Sub pictures()
        speak("pictures")
        System.Diagnostics.Process.Start(PicturesPath)
    End Sub

    Private Sub lblMusic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.Click
        music()
    End Sub

    Public Sub music()
        speak("music")
        System.Diagnostics.Process.Start(MusicPath)
    End Sub

    Private Sub lblIE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIE.Click
        IE()
    End Sub

    Public Sub IE()
        speak("internet explorer")
        System.Diagnostics.Process.Start("iexplore.exe")
    End Sub

    Private Sub lblMozilla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMozilla.Click
        mozilla()
    End Sub

    ''' <summary>
    ''' A ShellExecute return value above 40 counts as success, and any lower value makes the
    ''' character say the program is missing. Unlike the other actions, this one speaks after
    ''' launching, not before.
    ''' </summary>
    Public Sub mozilla()
        rc = ShellExecute(0, "", "firefox.exe", "", "", 1)
        If rc > 40 Then speak("mozilla") Else speak("mozilla firefox is not installed.")
    End Sub

    Private Sub lblGoogle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGoogle.Click
        google()
    End Sub

    ''' <summary>
    ''' Opens the web address with the system's default handler for web links.
    ''' </summary>
    Public Sub google()
        speak("google")
        System.Diagnostics.Process.Start("http://www.google.com")
    End Sub

    Private Sub lblzalralin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblZalraLin.Click
        zalralin()

    End Sub

    ''' <summary>
    ''' Opens the site first, then speaks.
    ''' </summary>
    Public Sub zalralin()
        System.Diagnostics.Process.Start("http://www.zalralin.example")
        speak("Papa T Software")
    End Sub


    Private Sub lblExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        endProgram()

    End Sub

    ''' <summary>
    ''' Closes this form and then Form2.
    ''' </summary>
    Public Sub endProgram()
        Me.Close()
        Form2.Close()
    End Sub


    ''' <summary>
    ''' Just moving the pointer over btnHide hides the form; a left click on the character, handled
    ''' by AxAgent1_ClickEvent, shows it again.
    ''' </summary>
    Private Sub btnHide_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHide.MouseMove
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs Follow each time the agent reports that the character moved, keeping the form beside
    ''' it.
    ''' </summary>
    Private Sub AxAgent1_MoveEvent(ByVal sender As Object, ByVal e As AxAgentObjects._AgentEvents_MoveEvent) Handles AxAgent1.MoveEvent
        Follow()
    End Sub


    ''' <summary>
    ''' Resets every link label to LightGray. Each color method calls this first, so only one label
    ''' is highlighted at a time.
    ''' </summary>
    Public Sub clearGrey()
        lblComputer.BackColor = System.Drawing.Color.LightGray
        lblControlPanel.BackColor = System.Drawing.Color.LightGray
        lblDocuments.BackColor = System.Drawing.Color.LightGray
        lblPictures.BackColor = System.Drawing.Color.LightGray
        lblMusic.BackColor = System.Drawing.Color.LightGray
        lblIE.BackColor = System.Drawing.Color.LightGray
        lblMozilla.BackColor = System.Drawing.Color.LightGray
        lblMyNotes.BackColor = System.Drawing.Color.LightGray
        lblZalraLin.BackColor = System.Drawing.Color.LightGray
        lblGoogle.BackColor = System.Drawing.Color.LightGray
    End Sub

    ''' <summary>
    ''' Hovering highlights the label and plays an animation toward it. Error handling starts after
    ''' the color call, so it covers only the Play call.
    ''' </summary>
    Private Sub lblComputer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblComputer.MouseHover
        computerColor()
        On Error Resume Next
        c.Play("lookupright")
    End Sub

    ''' <summary>
    ''' Colors lblComputer by myChar: "p" ForestGreen, "m" RoyalBlue, "g" LightBlue, and "r" and "b"
    ''' DarkGray. Any other code leaves all labels grey. The other color methods apply the same
    ''' table to their own label.
    ''' </summary>
    Public Sub computerColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblComputer.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblComputer.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblComputer.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblComputer.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblComputer.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    Private Sub lblControlPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblControlPanel.MouseMove
        controlpanelColor()
    End Sub

    ''' <summary>
    ''' Same color table as computerColor, applied to lblControlPanel.
    ''' </summary>
    Public Sub controlpanelColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblControlPanel.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblControlPanel.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblControlPanel.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblControlPanel.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblControlPanel.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    Private Sub lblDocuments_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDocuments.MouseMove
        documentsColor()
    End Sub

    Public Sub documentsColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblDocuments.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblDocuments.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblDocuments.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblDocuments.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblDocuments.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    Private Sub lblPictures_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblPictures.MouseMove
        picturesColor()
    End Sub

    Public Sub picturesColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblPictures.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblPictures.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblPictures.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblPictures.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblPictures.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Animations run on hover while colors change on mouse move; On Error Resume Next skips any
    ''' error raised by Play.
    ''' </summary>
    Private Sub lblMusic_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.MouseHover
        On Error Resume Next
        c.Play("lookright")
    End Sub

    Private Sub lblMusic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMusic.MouseMove
        musicColor()
    End Sub

    Public Sub musicColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblMusic.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblMusic.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblMusic.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblMusic.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblMusic.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    Private Sub lblIE_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblIE.MouseMove
        ieColor()
    End Sub

    Public Sub ieColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblIE.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblIE.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblIE.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblIE.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblIE.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    Private Sub lblMozilla_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMozilla.MouseHover
        On Error Resume Next
        c.Play("lookdownright")
    End Sub

    Private Sub lblMozilla_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMozilla.MouseMove
        mozillaColor()
    End Sub

    Public Sub mozillaColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblMozilla.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblMozilla.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblMozilla.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblMozilla.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblMozilla.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Shows Form2 and then gestures; the error handler covers only the animation.
    ''' </summary>
    Private Sub lblChar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChar.Click

        Form2.Show()
        On Error Resume Next
        c.Play("gestureright")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Both a mouse click and the "my notes" voice command end in ReadMyNotes.
    ''' </summary>
    Private Sub lblMyNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMyNotes.Click
        speak("your notes")
        ReadMyNotes()
    End Sub

    Private Sub lblMyNotes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMyNotes.MouseMove
        mynotesColor()
    End Sub

    Public Sub mynotesColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblMyNotes.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblMyNotes.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblMyNotes.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblMyNotes.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblMyNotes.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    Private Sub lblZalraLin_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblZalraLin.MouseHover
        On Error Resume Next
        c.Play("lookdownright")
    End Sub

    Private Sub lblZalraLin_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblZalraLin.MouseMove
        zalralinColor()
    End Sub

    Public Sub zalralinColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblZalraLin.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblZalraLin.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblZalraLin.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblZalraLin.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblZalraLin.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing when MyNotes1.txt is missing. Otherwise all three boxes are cleared first, so
    ''' with errors ignored a missing second or third file leaves that box empty instead of keeping
    ''' old text. decipherAll then turns the file contents back into readable text.
    ''' </summary>
    Public Sub ReadFile()
        On Error Resume Next
        If Not My.Computer.FileSystem.FileExists(DocumentsPath & "\MyNotes1.txt") Then Exit Sub

        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = ""
        TextBox1.Text = My.Computer.FileSystem.ReadAllText(DocumentsPath & "\MyNotes1.txt")
        TextBox2.Text = My.Computer.FileSystem.ReadAllText(DocumentsPath & "\MyNotes2.txt")
        TextBox3.Text = My.Computer.FileSystem.ReadAllText(DocumentsPath & "\MyNotes3.txt")
        decipherAll()

    End Sub

    ''' <summary>
    ''' Works in place on the text boxes. It undoes encryptAll for characters whose codes are 1 to
    ''' 255.
    ''' </summary>
    Public Sub decipherAll()

        TextBox1.Text = crypt(TextBox1.Text, False)
        TextBox2.Text = crypt(TextBox2.Text, False)
        TextBox3.Text = crypt(TextBox3.Text, False)

    End Sub

    ''' <summary>
    ''' Replaces each box's text with its scrambled form; WriteFile relies on this to save scrambled
    ''' text.
    ''' </summary>
    Public Sub encryptAll()

        TextBox1.Text = crypt(TextBox1.Text, True)
        TextBox2.Text = crypt(TextBox2.Text, True)
        TextBox3.Text = crypt(TextBox3.Text, True)

    End Sub
    ''' <summary>
    ''' Scrambles the boxes, overwrites the three files, then deciphers so the boxes show readable
    ''' text again. Between those steps the boxes hold scrambled text, and an error while writing
    ''' leaves them that way because nothing here catches it.
    ''' </summary>
    Public Sub WriteFile()

        encryptAll()

        ' False overwrites the file instead of appending.
        My.Computer.FileSystem.WriteAllText(DocumentsPath & "\MyNotes1.txt", TextBox1.Text, False)
        My.Computer.FileSystem.WriteAllText(DocumentsPath & "\MyNotes2.txt", TextBox2.Text, False)
        My.Computer.FileSystem.WriteAllText(DocumentsPath & "\MyNotes3.txt", TextBox3.Text, False)

        decipherAll()

    End Sub

    ''' <summary>
    ''' Shifts each character code by the square of its 1-based position and wraps the result into 1
    ''' to 255 in steps of 255; deciphering subtracts the same amount and wraps upward. Example: "A"
    ''' (65) at position 3 becomes 65 + 9 = 74, "J", and 74 - 9 gives 65 back. At position 16 the
    ''' shift is 256: 65 + 256 = 321 wraps to 66, and 66 - 256 = -190 wraps back to 65.
    ''' </summary>
    Function crypt(ByVal strOriginal, ByVal encrypting) As String
        Dim strData As String = ""
        Dim strT As String

        ' An empty string skips the loop and returns an empty string.
        For lngX As Integer = 1 To Len(strOriginal)

            If encrypting = True Then
                ' lngX ^ 2 is a Double and strT is a String, so the sum is stored as text and
                ' converted back to a number by the comparisons and by Chr.
                strT = Asc(Mid(strOriginal, lngX, 1)) + lngX ^ 2

                ' Subtracting 255 until the value is at most 255 keeps encrypted codes in 1 to
                ' 255. Large positions loop many times: "A" at position 100 gives 65 + 10000,
                ' which needs 39 subtractions to reach 120.
                Do Until strT <= 255
                    strT = strT - 255
                Loop

            Else
                strT = Asc(Mid(strOriginal, lngX, 1)) - lngX ^ 2

                ' Adding 255 until the value is positive mirrors the encrypt loop, so a decoded
                ' code lands in 1 to 255.
                Do Until strT > 0
                    strT = strT + 255
                Loop
            End If


            strData = strData & Chr(strT)

        Next

        Return strData

    End Function

    ''' <summary>
    ''' Saves the boxes through WriteFile and then announces completion.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        WriteFile()
        speak("Text data is being encrypted and written to your hard drive, complete.")
    End Sub

    ''' <summary>
    ''' Reloads from disk, replacing the boxes' current text when MyNotes1.txt exists.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ReadFile()
        speak("Complete")
    End Sub

    Private Sub lblGoogle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblGoogle.MouseMove
        googleColor()

    End Sub

    Public Sub googleColor()
        clearGrey()
        Select Case myChar
            Case "p"
                lblGoogle.BackColor = System.Drawing.Color.ForestGreen
            Case "m"
                lblGoogle.BackColor = System.Drawing.Color.RoyalBlue
            Case "g"
                lblGoogle.BackColor = System.Drawing.Color.LightBlue
            Case "r"
                lblGoogle.BackColor = System.Drawing.Color.DarkGray
            Case "b"
                lblGoogle.BackColor = System.Drawing.Color.DarkGray
            Case Else
        End Select
    End Sub


    ''' <summary>
    ''' Any mouse press on a box starts a copy drag of its whole text, which can then be dropped
    ''' into another program.
    ''' </summary>
    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        TextBox1.DoDragDrop(TextBox1.Text, DragDropEffects.Copy)
    End Sub

    Private Sub TextBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseDown
        TextBox2.DoDragDrop(TextBox2.Text, DragDropEffects.Copy)
    End Sub

    Private Sub TextBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseDown
        TextBox3.DoDragDrop(TextBox3.Text, DragDropEffects.Copy)
    End Sub

    Private Sub lbl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl1.Click
        ' Clicking the label toggles TextBox1 between showing asterisks and showing its text; lbl2
        ' and lbl3 do the same for the other boxes.
        If TextBox1.PasswordChar = "*" Then
            TextBox1.PasswordChar = ""
        Else
            TextBox1.PasswordChar = "*"
        End If
    End Sub

    Private Sub lbl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl2.Click
        If TextBox2.PasswordChar = "*" Then
            TextBox2.PasswordChar = ""
        Else
            TextBox2.PasswordChar = "*"
        End If
    End Sub

    Private Sub lbl3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl3.Click
        If TextBox3.PasswordChar = "*" Then
            TextBox3.PasswordChar = ""
        Else
            TextBox3.PasswordChar = "*"
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        speak("Peedy and friends, version 3.0")
    End Sub

    Private Sub Label3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseHover
        On Error Resume Next
        c.Play("lookup")
    End Sub

    ''' <summary>
    ''' Reads the logged-on user name used in the greetings.
    ''' </summary>
    Public Sub GetUserName()

        UserName = System.Windows.Forms.SystemInformation.UserName

    End Sub

    ''' <summary>
    ''' Personal maps to the user's Documents folder, where all the note files live.
    ''' </summary>
    Public Sub GetFolderPaths()
        DocumentsPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        PicturesPath = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        MusicPath = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AxAgent1.PropertySheet.Visible = True
        speak("In the window just opened, click on the speech input tab and set your listen key.")

    End Sub

    ''' <summary>
    ''' When this form reports focus, nothing is sent; otherwise Alt+F4 goes to whichever window has
    ''' focus.
    ''' </summary>
    Public Sub closeWindow()
        If Me.Focused = True Then Exit Sub
        System.Windows.Forms.SendKeys.Send("%{F4}")
    End Sub

    Private Sub lblDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDate.Click

    End Sub

    ''' <summary>
    ''' Each tick refreshes the date label and returns the character to its rest pose; errors from
    ''' the agent are ignored.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        lblDate.Text = Format(Now, "Long Date")
        c.Play("restpose")
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Hovering sets a hand cursor on the label.
    ''' </summary>
    Private Sub lblExit_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.MouseHover
        Me.lblExit.Cursor = Cursors.Hand
    End Sub

    Private Sub lblChar_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChar.MouseHover
        Me.lblChar.Cursor = Cursors.Hand
    End Sub

    Private Sub lblQM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQM.Click
        On Error Resume Next
        ' Explains the drag-and-drop and paste voice commands, then focuses TextBox1.
        speak("The text below is drag and drop capable, or, to paste to an area that accepts text, you can just press the listen key and say paste 1, 2 or 3... ... ...")
        TextBox1.Focus()
    End Sub

    Private Sub lblQM_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQM.MouseHover
        Me.lblQM.Cursor = Cursors.Hand
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
