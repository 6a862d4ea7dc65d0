' The panel as the program joins it: Form1 and Form2 are the program's own default instances,
' the character's speech is read from standard output, and phrases are spoken through the
' Agent stand-in's speech input.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class PanelTest
    Implements IDisposable

    Protected ReadOnly spoken As New StringWriter()
    Protected ReadOnly panel As Form1 = Global.PeedyAndFriends.My.MyProject.Forms.Form1

    Protected ReadOnly Property characters As Form2
        Get
            Return Global.PeedyAndFriends.My.MyProject.Forms.Form2
        End Get
    End Property

    Public Sub New()
        Console.SetOut(spoken)
    End Sub

    Protected Sub Start()
        panel.Show()
        Pump()
    End Sub

    ' Lets the posted events (the character's moves, keys sent) arrive.
    Protected Shared Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Protected Sub Say(ByVal phrase As String)
        panel.AxAgent1.Hear(phrase)
        Pump()
    End Sub

    Protected Function Character(ByVal id As String) As Form
        Return CType(panel.AxAgent1.Characters(id), Form)
    End Function

    ' Raises a control's event as Windows would, through its protected On... method.
    Protected Shared Sub Raise(ByVal target As Object, ByVal method As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {If(e, EventArgs.Empty)})
        Pump()
    End Sub

    Protected Shared Function Mouse(ByVal button As MouseButtons) As MouseEventArgs
        Return New MouseEventArgs(button, 1, 0, 0, 0)
    End Function

    Protected Shared Function NotesFile(ByVal name As String) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        panel.unloadAgents()
        panel.endProgram()
    End Sub

End Class
