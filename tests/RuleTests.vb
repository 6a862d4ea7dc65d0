' The rules that the jobs rest on.
Public Class RuleTests
    Inherits PanelTest

    <Fact>
    Public Sub CryptRoundTripsAFullSlotAndTheEmptyString()
        ' At 36 characters the string fills a slot, so the round trip covers a slot's full length.
        Dim slot As String = "~~~~ A full slot: 36 characters ~~~~"
        Assert.Equal(36, slot.Length)
        Dim encrypted As String = panel.crypt(slot, True)
        Assert.NotEqual(slot, encrypted)
        Assert.Equal(slot, panel.crypt(encrypted, False))
        ' The empty string maps to itself in both directions.
        Assert.Equal("", panel.crypt("", True))
        Assert.Equal("", panel.crypt("", False))
    End Sub

    <Fact>
    Public Sub ReadTextKeepsTheSlotsWhenNoNotesAreSaved()
        Start()
        ' Deleted after Start, which reads the notes, so Read finds no file. The slot keeps its
        ' unsaved text, and Read still reports Complete.
        File.Delete(NotesFile("MyNotes1.txt"))
        panel.TextBox1.Text = "unsaved"
        panel.btnRead.PerformClick()
        Assert.Equal("unsaved", panel.TextBox1.Text)
        Assert.Contains("Peedy: Complete", spoken.ToString())
    End Sub

    <Fact>
    Public Sub EachCharacterHasItsColourAndVoice()
        Start()
        Dim buttons As Button() = {characters.btnPeedy, characters.btnMerlin, characters.btnGenie, characters.btnRobby, characters.btnBasic}
        ' Robby and Basic share DarkGray. A hover on lblMusic must take the same colour as
        ' lblComputer.
        Dim colours As Drawing.Color() = {Drawing.Color.ForestGreen, Drawing.Color.RoyalBlue, Drawing.Color.LightBlue, Drawing.Color.DarkGray, Drawing.Color.DarkGray}
        Dim names As String() = {"Peedy", "Merlin", "Genie", "Robby", "Basic"}
        For i As Integer = 0 To 4
            buttons(i).PerformClick()
            Assert.Equal(colours(i), panel.lblComputer.BackColor)
            Raise(panel.lblMusic, "OnMouseMove", Mouse(MouseButtons.None))
            Assert.Equal(colours(i), panel.lblMusic.BackColor)
            ' Each character's command voice is its own name.
            Assert.Equal(names(i), panel.AxAgent1.Characters(names(i)).Commands.Voice)
        Next
        ' Each click replaced the previous character, so the first four must be unloaded and Basic
        ' stays shown.
        For i As Integer = 0 To 3
            Dim unloaded As String = names(i)
            Assert.Throws(Of Collections.Generic.KeyNotFoundException)(Function() Character(unloaded))
        Next
        Assert.True(Character("Basic").Visible)
    End Sub

    <Fact>
    Public Sub FollowKeepsThePanelOnTheScreen()
        Start()
        Dim bounds As Drawing.Rectangle = Screen.PrimaryScreen.Bounds
        ' The points are the left edge, above the top, and 10 pixels from the right edge. On a
        ' 1920-wide screen, Left must stay between 0 and 1920 minus the panel's width.
        For Each place As Drawing.Point In {New Drawing.Point(0, 400), New Drawing.Point(600, -100), New Drawing.Point(bounds.Width - 10, 400)}
            panel.AxAgent1.Characters("peedy").MoveTo(place.X, place.Y)
            Pump()
            Assert.InRange(Character("peedy").Left, panel.Left, panel.Right)
            Assert.InRange(panel.Left, 0, bounds.Width - panel.Width)
            Assert.True(panel.Top >= 0)
        Next
    End Sub

End Class
