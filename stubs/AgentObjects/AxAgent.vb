' Stand-in for the Microsoft Agent ActiveX control (AxAgentObjects.AxAgent): it loads
' characters as windows, raises their clicks and moves as the control's events, and hears
' speech as lines typed on standard input.
Imports AgentObjects

Namespace AxAgentObjects

    Public Class _AgentEvents_ClickEvent
        Public button As Short
    End Class

    Public Class _AgentEvents_CommandEvent
        Public userInput As Object
    End Class

    Public Class _AgentEvents_DblClickEvent
    End Class

    Public Class _AgentEvents_MoveEvent
    End Class

    Public Class AgentPropertySheet
        Public Property Visible As Boolean
    End Class

    Public Class AgentCharacters
        Private ReadOnly loaded As New Dictionary(Of String, AgentCharacter)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly owner As AxAgent
        ' The character that hears the voice commands: the last one loaded.
        Friend Current As AgentCharacter

        Friend Sub New(ByVal owner As AxAgent)
            Me.owner = owner
        End Sub

        Public Sub Load(ByVal characterID As String, ByVal loadKey As String)
            Dim character As New AgentCharacter(characterID)
            loaded.Add(characterID, character)
            owner.Attach(character)
            Current = character
        End Sub

        ' Like the Agent server, unloading a character that is not loaded is an error.
        Public Sub Unload(ByVal characterID As String)
            loaded(characterID).Close()
            If Current Is loaded(characterID) Then Current = Nothing
            loaded.Remove(characterID)
        End Sub

        Default Public ReadOnly Property Item(ByVal characterID As String) As IAgentCtlCharacter
            Get
                Return loaded(characterID)
            End Get
        End Property
    End Class

    Public Class AxAgent
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ClickEvent(ByVal sender As Object, ByVal e As _AgentEvents_ClickEvent)
        Public Event Command(ByVal sender As Object, ByVal e As _AgentEvents_CommandEvent)
        Public Event DblClick(ByVal sender As Object, ByVal e As _AgentEvents_DblClickEvent)
        Public Event MoveEvent(ByVal sender As Object, ByVal e As _AgentEvents_MoveEvent)

        Public ReadOnly Property Characters As AgentCharacters
        Public ReadOnly Property PropertySheet As New AgentPropertySheet()
        Public Property OcxState As AxHost.State

        Public Sub New()
            Characters = New AgentCharacters(Me)
            Dim reader As New System.Threading.Thread(AddressOf ReadSpeech)
            reader.IsBackground = True
            reader.Start()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Friend Sub Attach(ByVal character As AgentCharacter)
            ' Agent reports a move once it is done, after the call that asked for it has returned.
            AddHandler character.Move, Sub() BeginInvoke(Sub() RaiseEvent MoveEvent(Me, New _AgentEvents_MoveEvent()))
            ' MouseButtons Left, Right, Middle become Agent's button codes 1, 2, 4.
            AddHandler character.MouseClick, Sub(s, e) RaiseEvent ClickEvent(Me, New _AgentEvents_ClickEvent With {.button = CInt(e.Button) >> 20})
            AddHandler character.DoubleClick, Sub() RaiseEvent DblClick(Me, New _AgentEvents_DblClickEvent())
        End Sub

        ' Speech input: each line on standard input is a heard phrase.
        Private Sub ReadSpeech()
            Dim line As String = Console.ReadLine()
            Do Until line Is Nothing
                Hear(line)
                line = Console.ReadLine()
            Loop
        End Sub

        ' A phrase that is the voice of one of the current character's commands raises Command on the UI thread.
        Public Sub Hear(ByVal phrase As String)
            If InvokeRequired Then
                BeginInvoke(New Action(Of String)(AddressOf Hear), phrase)
                Return
            End If
            If Characters.Current Is Nothing Then Return
            Dim name As String = CType(Characters.Current.Commands, AgentCommands).Find(phrase)
            If name IsNot Nothing Then RaiseEvent Command(Me, New _AgentEvents_CommandEvent With {.userInput = New AgentUserInput With {.Name = name}})
        End Sub
    End Class

End Namespace
