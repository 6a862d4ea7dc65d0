''' <summary>
''' Each of the five buttons calls Form1.unloadAgents, then the load method matching the button
''' clicked, then Form1.addCommands.
''' </summary>
Public Class Form2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCharacter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeedy.Click, btnMerlin.Click, btnGenie.Click, btnRobby.Click, btnBasic.Click
        ' Runs first, so the previous character is gone before the new one loads, as the tests
        ' check.
        Form1.unloadAgents()
        If sender Is btnPeedy Then Form1.loadPeedy()
        If sender Is btnMerlin Then Form1.loadMerlin()
        If sender Is btnGenie Then Form1.loadGenie()
        If sender Is btnRobby Then Form1.loadRobby()
        If sender Is btnBasic Then Form1.loadBasic()
        Form1.addCommands()
    End Sub

End Class
