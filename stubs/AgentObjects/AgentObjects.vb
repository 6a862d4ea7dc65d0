' Stand-in for the Microsoft Agent type library (AgentObjects): a character is a small
' borderless top-most window with its name on a blank background as placeholder art;
' speech is written to standard output. Only the members that Form1 calls are here.
Namespace AgentObjects

    Public Interface IAgentCtlCharacter
        Property TTSModeID As String
        Property Left As Integer
        Property Top As Integer
        ReadOnly Property Width As Integer
        ReadOnly Property Commands As IAgentCtlCommands
        Sub Show()
        Sub MoveTo(ByVal x As Integer, ByVal y As Integer)
        Sub Speak(ByVal text As String)
        Sub Play(ByVal animation As String)
    End Interface

    Public Interface IAgentCtlCommands
        Property Voice As String
        Property VoiceCaption As String
        Sub RemoveAll()
        Sub Add(ByVal name As String, ByVal caption As String, ByVal voice As String, ByVal enabled As Boolean, ByVal visible As Boolean)
    End Interface

    Public Interface IAgentCtlUserInput
        Property Name As String
    End Interface

    Friend Class AgentUserInput
        Implements IAgentCtlUserInput
        Public Property Name As String Implements IAgentCtlUserInput.Name
    End Class

    Friend Class AgentCommands
        Implements IAgentCtlCommands

        ' voice phrase -> command name
        Private ReadOnly names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Property Voice As String Implements IAgentCtlCommands.Voice
        Public Property VoiceCaption As String Implements IAgentCtlCommands.VoiceCaption

        Public Sub RemoveAll() Implements IAgentCtlCommands.RemoveAll
            names.Clear()
        End Sub

        Public Sub Add(ByVal name As String, ByVal caption As String, ByVal voice As String, ByVal enabled As Boolean, ByVal visible As Boolean) Implements IAgentCtlCommands.Add
            ' The Agent control keeps a caption, an enabled flag and a visible flag with each
            ' command, but this stub keeps only the voice-to-name pair. A repeated voice
            ' overwrites the earlier command.
            names(voice) = name
        End Sub

        Friend Function Find(ByVal phrase As String) As String
            Dim name As String = Nothing
            ' Matches only the whole trimmed phrase, ignoring case, where Agent listens through a
            ' speech grammar.
            names.TryGetValue(phrase.Trim(), name)
            Return name
        End Function
    End Class

    Friend Class AgentCharacter
        Inherits Form
        Implements IAgentCtlCharacter

        ''' <summary>
        ''' Only stored here, where Agent uses it to choose the speech engine.
        ''' </summary>
        Public Property TTSModeID As String Implements IAgentCtlCharacter.TTSModeID
        Public ReadOnly Property Commands As IAgentCtlCommands = New AgentCommands() Implements IAgentCtlCharacter.Commands

        Public Sub New(ByVal characterID As String)
            Name = characterID
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.Manual
            ShowInTaskbar = False
            TopMost = True
            BackColor = System.Drawing.Color.White
            Size = New System.Drawing.Size(32, 32)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.DrawString(Name, Font, System.Drawing.Brushes.Black, 0, 0)
        End Sub

        Private Property CharacterLeft As Integer Implements IAgentCtlCharacter.Left
            Get
                Return Left
            End Get
            Set(ByVal value As Integer)
                Left = value
            End Set
        End Property

        Private Property CharacterTop As Integer Implements IAgentCtlCharacter.Top
            Get
                Return Top
            End Get
            Set(ByVal value As Integer)
                Top = value
            End Set
        End Property

        Private ReadOnly Property CharacterWidth As Integer Implements IAgentCtlCharacter.Width
            Get
                Return Width
            End Get
        End Property

        Private Sub ShowCharacter() Implements IAgentCtlCharacter.Show
            Show()
        End Sub

        Public Sub MoveTo(ByVal x As Integer, ByVal y As Integer) Implements IAgentCtlCharacter.MoveTo
            ' Jumps at once, where Agent's MoveTo animates the character to the point.
            Location = New System.Drawing.Point(x, y)
        End Sub

        ' The speech balloon's stand-in.
        Public Sub Speak(ByVal text As String) Implements IAgentCtlCharacter.Speak
            Console.WriteLine(Name & ": " & text)
        End Sub

        Public Sub Play(ByVal animation As String) Implements IAgentCtlCharacter.Play
            Console.WriteLine(Name & ": " & animation)
        End Sub
    End Class

End Namespace
