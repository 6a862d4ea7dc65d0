' One test for each of the panel's tasks that runs in-process.
Public Class JobTests
    Inherits PanelTest

    <Fact>
    Public Sub StartReadsNotesGreetsAndOpensCharacters()
        ' The note is stored encrypted, so Start must decrypt MyNotes1.txt to put the plain text
        ' in the first slot.
        File.WriteAllText(NotesFile("MyNotes1.txt"), panel.crypt("kept note", True))
        Start()
        Assert.Equal("kept note", panel.TextBox1.Text)
        ' Start also writes the third slot back out, encrypted, so the file matches whatever
        ' TextBox3 then holds.
        Assert.Equal(panel.crypt(panel.TextBox3.Text, True), File.ReadAllText(NotesFile("MyNotes3.txt")))
        Assert.Equal(Format(Now, "Long Date"), panel.lblDate.Text)
        Assert.Contains("Peedy: Hi " & SystemInformation.UserName & ", name here is Peedy.", spoken.ToString())
        Assert.Contains("Peedy: and welcome to the Peedy and Friends, version 3.1, program", spoken.ToString())
        ' Peedy is placed at four fifths of the screen width, rounded. On a 1920-pixel screen,
        ' Left is 1536.
        Assert.Equal(CInt(0.8 * Screen.PrimaryScreen.Bounds.Width), Character("peedy").Left)
        Assert.True(characters.Visible)
    End Sub

    <Fact>
    Public Sub ChoosingACharacterReplacesTheOldOne()
        Start()
        characters.btnMerlin.PerformClick()
        Assert.Contains("Merlin: Hi " & SystemInformation.UserName & ", name here is Merlin.", spoken.ToString())
        Assert.Equal(Drawing.Color.RoyalBlue, panel.lblComputer.BackColor)
        Assert.Throws(Of Collections.Generic.KeyNotFoundException)(Function() Character("peedy"))
        Say("hello")
        ' Voice commands now reach Merlin, the character loaded last, so Merlin answers.
        Assert.EndsWith("Merlin: Hi!" & Environment.NewLine, spoken.ToString())
    End Sub

    <Fact>
    Public Sub SpeechOffSilencesTheCharacter()
        Start()
        ' With speech off, neither a heard command nor the version label may add speech.
        characters.CheckBox1.Checked = False
        Dim before As String = spoken.ToString()
        Say("hello")
        Raise(panel.Label3, "OnClick")
        Assert.Equal(before, spoken.ToString())
    End Sub

    <Fact>
    Public Sub PlacesAreNamedAndOpened()
        Start()
        Say("control panel")
        Assert.Contains("Peedy: control panel", spoken.ToString())
        Assert.True(CInt(panel.rc) > 0)
        ' A spoken place is named aloud and its label turns Peedy's green. A click on a place's
        ' label names it too.
        Assert.Equal(Drawing.Color.ForestGreen, panel.lblControlPanel.BackColor)
        Raise(panel.lblIE, "OnClick")
        Assert.Contains("Peedy: internet explorer", spoken.ToString())
    End Sub

    <Fact>
    Public Sub MyNotesCreatesTheNotesFile()
        ' Deleting first makes the click create the file, which must then hold only the default
        ' line.
        File.Delete(NotesFile("myNotes.txt"))
        Start()
        Raise(panel.lblMyNotes, "OnClick")
        Assert.Equal("Any text you want!" & Environment.NewLine, File.ReadAllText(NotesFile("myNotes.txt")))
        Assert.Contains("Peedy: your notes", spoken.ToString())
    End Sub

    <Fact>
    Public Sub SaveTextEncryptsAndReadTextDecrypts()
        Start()
        panel.TextBox2.Text = "my secret, a full slot of 36 letters"
        panel.btnSave.PerformClick()
        Assert.Equal(panel.crypt(panel.TextBox2.Text, True), File.ReadAllText(NotesFile("MyNotes2.txt")))
        Assert.NotEqual(panel.TextBox2.Text, File.ReadAllText(NotesFile("MyNotes2.txt")))
        panel.TextBox2.Text = "changed"
        ' Read puts the decrypted saved text back over the change.
        panel.btnRead.PerformClick()
        Assert.Equal("my secret, a full slot of 36 letters", panel.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub SlotToolsMaskAndExplain()
        Start()
        ' Each click on lbl1 toggles the first slot's mask: first '*', then ChrW(0), which shows
        ' the text again.
        Raise(panel.lbl1, "OnClick")
        Assert.Equal("*"c, panel.TextBox1.PasswordChar)
        Raise(panel.lbl1, "OnClick")
        Assert.Equal(ChrW(0), panel.TextBox1.PasswordChar)
        Raise(panel.lblQM, "OnClick")
        Assert.Contains("say paste 1, 2 or 3", spoken.ToString())
        Assert.True(panel.TextBox1.Focused)
    End Sub

    <Fact>
    Public Sub VoiceKeysAreNamedAndSent()
        Start()
        Say("enter")
        Say("paste 1")
        Say("close window")
        ' The output must end with the paste 1 line, so close window adds no speech.
        Assert.EndsWith("Peedy: enter" & Environment.NewLine & "Peedy: paste 1" & Environment.NewLine, spoken.ToString())
    End Sub

    <Fact>
    Public Sub VoiceChatAnswers()
        Start()
        Say("hello")
        Say(" Thank You ")
        Clipboard.SetText("from the clipboard")
        Say("read clipboard")
        ' Hiding the window first shows that the voice command, and later the lblChar click, each
        ' bring it back.
        characters.Hide()
        Say("characters")
        Assert.True(characters.Visible)
        characters.Hide()
        Raise(panel.lblChar, "OnClick")
        Assert.Contains("Peedy: Hi!" & Environment.NewLine & "Peedy: You are welcome." & Environment.NewLine &
                        "Peedy: Reading clipboard:" & Environment.NewLine & "Peedy: from the clipboard", spoken.ToString())
        Assert.True(characters.Visible)
    End Sub

    <Fact>
    Public Sub HiddenPanelShowsAgainOnALeftClickOnTheCharacter()
        Start()
        Raise(panel.btnHide, "OnMouseMove", Mouse(MouseButtons.None))
        Assert.False(panel.Visible)
        Raise(Character("peedy"), "OnMouseClick", Mouse(MouseButtons.Right))
        Assert.False(panel.Visible)
        Raise(Character("peedy"), "OnMouseClick", Mouse(MouseButtons.Left))
        Assert.True(panel.Visible)
        Character("peedy").Hide()
        Raise(panel, "OnClick")
        Assert.True(Character("peedy").Visible)
    End Sub

    <Fact>
    Public Sub DesktopHidesThePanel()
        Start()
        Raise(Character("peedy"), "OnDoubleClick")
        Assert.False(panel.Visible)
        panel.Show()
        Say("desktop")
        Assert.False(panel.Visible)
    End Sub

    <Fact>
    Public Sub PanelFollowsTheCharacter()
        Start()
        panel.AxAgent1.Characters("peedy").MoveTo(200, 600)
        ' The move event is posted, so Pump must run before the panel follows and covers the point
        ' 200, 600.
        Pump()
        Assert.InRange(200, panel.Left, panel.Right)
        Assert.InRange(600, panel.Top, panel.Bottom)
    End Sub

    <Fact>
    Public Sub HoverHighlightsAndLooks()
        Start()
        Raise(panel.lblGoogle, "OnMouseMove", Mouse(MouseButtons.None))
        Assert.Equal(Drawing.Color.ForestGreen, panel.lblGoogle.BackColor)
        ' Hovering lights one label and turns the others back to light gray.
        Assert.Equal(Drawing.Color.LightGray, panel.lblComputer.BackColor)
        Raise(panel.lblMusic, "OnMouseHover")
        Assert.Contains("Peedy: lookright", spoken.ToString())
    End Sub

    <Fact>
    Public Sub VersionAndTimer()
        Start()
        Raise(panel.Label3, "OnClick")
        Assert.Contains("Peedy: Peedy and friends, version 3.0", spoken.ToString())
        panel.lblDate.Text = ""
        ' Clearing the date proves that the tick writes it again.
        Raise(panel.Timer1, "OnTick")
        Assert.Equal(Format(Now, "Long Date"), panel.lblDate.Text)
        Assert.Contains("Peedy: restpose", spoken.ToString())
    End Sub

    <Fact>
    Public Sub EndProgramClosesBothWindows()
        Start()
        ' Kept in a local, because reading a disposed default instance yields a fresh Form2.
        Dim shownCharacters As Form2 = characters
        Raise(panel.lblExit, "OnClick")
        Assert.True(panel.IsDisposed)
        Assert.True(shownCharacters.IsDisposed)
    End Sub

End Class
