Partial Class Form1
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

    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents lblComputer As System.Windows.Forms.Label
    Friend WithEvents lblControlPanel As System.Windows.Forms.Label
    Friend WithEvents lblDocuments As System.Windows.Forms.Label
    Friend WithEvents lblMusic As System.Windows.Forms.Label
    Friend WithEvents lblPictures As System.Windows.Forms.Label
    Friend WithEvents lblIE As System.Windows.Forms.Label
    Friend WithEvents lblMozilla As System.Windows.Forms.Label
    Friend WithEvents lblExit As System.Windows.Forms.Label
    Friend WithEvents lblChar As System.Windows.Forms.Label
    Friend WithEvents lblMyNotes As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblGoogle As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblQM As System.Windows.Forms.Label
    Friend WithEvents lblZalraLin As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents AxAgent1 As AxAgentObjects.AxAgent
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxAgent1 = New AxAgentObjects.AxAgent()
        Me.lblZalraLin = New System.Windows.Forms.Label()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.lblComputer = New System.Windows.Forms.Label()
        Me.lblControlPanel = New System.Windows.Forms.Label()
        Me.lblDocuments = New System.Windows.Forms.Label()
        Me.lblMusic = New System.Windows.Forms.Label()
        Me.lblPictures = New System.Windows.Forms.Label()
        Me.lblIE = New System.Windows.Forms.Label()
        Me.lblMozilla = New System.Windows.Forms.Label()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.lblChar = New System.Windows.Forms.Label()
        Me.lblMyNotes = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblGoogle = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblQM = New System.Windows.Forms.Label()
        CType(Me.AxAgent1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxAgent1
        '
        Me.AxAgent1.Enabled = True
        Me.AxAgent1.Location = New System.Drawing.Point(127, 154)
        Me.AxAgent1.Name = "AxAgent1"
        Me.AxAgent1.OcxState = CType(resources.GetObject("AxAgent1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAgent1.Size = New System.Drawing.Size(32, 32)
        Me.AxAgent1.TabIndex = 0
        '
        'lblZalraLin
        '
        Me.lblZalraLin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZalraLin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZalraLin.Location = New System.Drawing.Point(5, 174)
        Me.lblZalraLin.Name = "lblZalraLin"
        Me.lblZalraLin.Size = New System.Drawing.Size(88, 13)
        Me.lblZalraLin.TabIndex = 1
        Me.lblZalraLin.Text = "ZalraLin"
        '
        'btnHide
        '
        Me.btnHide.Location = New System.Drawing.Point(5, 4)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(79, 23)
        Me.btnHide.TabIndex = 9
        Me.btnHide.TabStop = False
        Me.btnHide.Text = "Hide"
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'lblComputer
        '
        Me.lblComputer.BackColor = System.Drawing.Color.ForestGreen
        Me.lblComputer.Location = New System.Drawing.Point(5, 34)
        Me.lblComputer.Name = "lblComputer"
        Me.lblComputer.Size = New System.Drawing.Size(88, 13)
        Me.lblComputer.TabIndex = 22
        Me.lblComputer.Text = "Computer"
        '
        'lblControlPanel
        '
        Me.lblControlPanel.Location = New System.Drawing.Point(5, 142)
        Me.lblControlPanel.Name = "lblControlPanel"
        Me.lblControlPanel.Size = New System.Drawing.Size(88, 13)
        Me.lblControlPanel.TabIndex = 23
        Me.lblControlPanel.Text = "Control Panel"
        '
        'lblDocuments
        '
        Me.lblDocuments.Location = New System.Drawing.Point(5, 48)
        Me.lblDocuments.Name = "lblDocuments"
        Me.lblDocuments.Size = New System.Drawing.Size(88, 13)
        Me.lblDocuments.TabIndex = 24
        Me.lblDocuments.Text = "Documents"
        '
        'lblMusic
        '
        Me.lblMusic.Location = New System.Drawing.Point(5, 80)
        Me.lblMusic.Name = "lblMusic"
        Me.lblMusic.Size = New System.Drawing.Size(88, 13)
        Me.lblMusic.TabIndex = 25
        Me.lblMusic.Text = "Music"
        '
        'lblPictures
        '
        Me.lblPictures.Location = New System.Drawing.Point(5, 64)
        Me.lblPictures.Name = "lblPictures"
        Me.lblPictures.Size = New System.Drawing.Size(88, 13)
        Me.lblPictures.TabIndex = 26
        Me.lblPictures.Text = "Pictures"
        '
        'lblIE
        '
        Me.lblIE.Location = New System.Drawing.Point(5, 96)
        Me.lblIE.Name = "lblIE"
        Me.lblIE.Size = New System.Drawing.Size(88, 13)
        Me.lblIE.TabIndex = 27
        Me.lblIE.Text = "Internet Explorer"
        '
        'lblMozilla
        '
        Me.lblMozilla.Location = New System.Drawing.Point(5, 112)
        Me.lblMozilla.Name = "lblMozilla"
        Me.lblMozilla.Size = New System.Drawing.Size(88, 13)
        Me.lblMozilla.TabIndex = 28
        Me.lblMozilla.Text = "Mozilla"
        '
        'lblExit
        '
        Me.lblExit.AutoSize = True
        Me.lblExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExit.Location = New System.Drawing.Point(80, 290)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(68, 13)
        Me.lblExit.TabIndex = 29
        Me.lblExit.Text = "End Program"
        '
        'lblChar
        '
        Me.lblChar.AutoSize = True
        Me.lblChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChar.ForeColor = System.Drawing.Color.Black
        Me.lblChar.Location = New System.Drawing.Point(5, 290)
        Me.lblChar.Name = "lblChar"
        Me.lblChar.Size = New System.Drawing.Size(58, 13)
        Me.lblChar.TabIndex = 30
        Me.lblChar.Text = "Characters"
        '
        'lblMyNotes
        '
        Me.lblMyNotes.Location = New System.Drawing.Point(5, 159)
        Me.lblMyNotes.Name = "lblMyNotes"
        Me.lblMyNotes.Size = New System.Drawing.Size(88, 13)
        Me.lblMyNotes.TabIndex = 33
        Me.lblMyNotes.Text = "My Notes"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(97, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 27)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Peedy and Friends v3.1"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Location = New System.Drawing.Point(5, 261)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(68, 23)
        Me.btnSave.TabIndex = 38
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save Text"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnRead.Location = New System.Drawing.Point(78, 261)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(70, 23)
        Me.btnRead.TabIndex = 39
        Me.btnRead.TabStop = False
        Me.btnRead.Text = "Read Text"
        Me.btnRead.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.Tag = "lblchar"
        '
        'lblGoogle
        '
        Me.lblGoogle.Location = New System.Drawing.Point(5, 126)
        Me.lblGoogle.Name = "lblGoogle"
        Me.lblGoogle.Size = New System.Drawing.Size(88, 13)
        Me.lblGoogle.TabIndex = 40
        Me.lblGoogle.Text = "Google"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(14, 192)
        Me.TextBox1.MaxLength = 36
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(134, 20)
        Me.TextBox1.TabIndex = 41
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "your_email"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(14, 213)
        Me.TextBox2.MaxLength = 36
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(134, 20)
        Me.TextBox2.TabIndex = 42
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "your_password"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(14, 234)
        Me.TextBox3.MaxLength = 36
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(134, 20)
        Me.TextBox3.TabIndex = 43
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "drag and drop capable"
        '
        'lbl1
        '
        Me.lbl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1.Location = New System.Drawing.Point(149, 193)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(10, 14)
        Me.lbl1.TabIndex = 45
        Me.lbl1.Text = "*"
        '
        'lbl2
        '
        Me.lbl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2.Location = New System.Drawing.Point(149, 214)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(10, 14)
        Me.lbl2.TabIndex = 46
        Me.lbl2.Text = "*"
        '
        'lbl3
        '
        Me.lbl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3.Location = New System.Drawing.Point(149, 235)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(10, 14)
        Me.lbl3.TabIndex = 47
        Me.lbl3.Text = "*"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(5, 311)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(39, 13)
        Me.lblDate.TabIndex = 48
        Me.lblDate.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(9, 9)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(9, 9)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(9, 9)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "3"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 120000
        '
        'lblQM
        '
        Me.lblQM.AutoSize = True
        Me.lblQM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQM.ForeColor = System.Drawing.Color.Yellow
        Me.lblQM.Location = New System.Drawing.Point(111, 174)
        Me.lblQM.Name = "lblQM"
        Me.lblQM.Size = New System.Drawing.Size(14, 13)
        Me.lblQM.TabIndex = 52
        Me.lblQM.Text = "?"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(165, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblQM)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblGoogle)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMyNotes)
        Me.Controls.Add(Me.lblChar)
        Me.Controls.Add(Me.lblExit)
        Me.Controls.Add(Me.lblMozilla)
        Me.Controls.Add(Me.lblIE)
        Me.Controls.Add(Me.lblPictures)
        Me.Controls.Add(Me.lblMusic)
        Me.Controls.Add(Me.lblDocuments)
        Me.Controls.Add(Me.lblControlPanel)
        Me.Controls.Add(Me.lblComputer)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.lblZalraLin)
        Me.Controls.Add(Me.AxAgent1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peedy And Friends"
        CType(Me.AxAgent1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
