Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnPeedy As System.Windows.Forms.Button
    Friend WithEvents btnMerlin As System.Windows.Forms.Button
    Friend WithEvents btnGenie As System.Windows.Forms.Button
    Friend WithEvents btnRobby As System.Windows.Forms.Button
    Friend WithEvents btnBasic As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btnPeedy = New System.Windows.Forms.Button()
        Me.btnMerlin = New System.Windows.Forms.Button()
        Me.btnGenie = New System.Windows.Forms.Button()
        Me.btnRobby = New System.Windows.Forms.Button()
        Me.btnBasic = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Speech"
        '
        'btnPeedy
        '
        Me.btnPeedy.Location = New System.Drawing.Point(12, 42)
        Me.btnPeedy.Name = "btnPeedy"
        Me.btnPeedy.Size = New System.Drawing.Size(120, 23)
        Me.btnPeedy.TabIndex = 1
        Me.btnPeedy.Text = "Peedy"
        '
        'btnMerlin
        '
        Me.btnMerlin.Location = New System.Drawing.Point(12, 71)
        Me.btnMerlin.Name = "btnMerlin"
        Me.btnMerlin.Size = New System.Drawing.Size(120, 23)
        Me.btnMerlin.TabIndex = 2
        Me.btnMerlin.Text = "Merlin"
        '
        'btnGenie
        '
        Me.btnGenie.Location = New System.Drawing.Point(12, 100)
        Me.btnGenie.Name = "btnGenie"
        Me.btnGenie.Size = New System.Drawing.Size(120, 23)
        Me.btnGenie.TabIndex = 3
        Me.btnGenie.Text = "Genie"
        '
        'btnRobby
        '
        Me.btnRobby.Location = New System.Drawing.Point(12, 129)
        Me.btnRobby.Name = "btnRobby"
        Me.btnRobby.Size = New System.Drawing.Size(120, 23)
        Me.btnRobby.TabIndex = 4
        Me.btnRobby.Text = "Robby"
        '
        'btnBasic
        '
        Me.btnBasic.Location = New System.Drawing.Point(12, 158)
        Me.btnBasic.Name = "btnBasic"
        Me.btnBasic.Size = New System.Drawing.Size(120, 23)
        Me.btnBasic.TabIndex = 5
        Me.btnBasic.Text = "Basic"
        '
        'Form2
        '
        Me.ClientSize = New System.Drawing.Size(144, 193)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btnPeedy)
        Me.Controls.Add(Me.btnMerlin)
        Me.Controls.Add(Me.btnGenie)
        Me.Controls.Add(Me.btnRobby)
        Me.Controls.Add(Me.btnBasic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form2"
        Me.Text = "Characters"
        Me.ResumeLayout(False)

    End Sub

End Class
