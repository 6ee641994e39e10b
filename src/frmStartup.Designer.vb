<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SinglePlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MultiplayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HostToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HostCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JoinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SoundItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.HighScoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickInstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.HowDoIRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisterPyramidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.IPAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VisitDraleLixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CheckBoxChallenge = New System.Windows.Forms.CheckBox
        Me.LabelCopyRight1 = New System.Windows.Forms.Label
        Me.LabelCopyRight2 = New System.Windows.Forms.Label
        Me.LabelCopyRight3 = New System.Windows.Forms.Label
        Me.LabelCopyRight4 = New System.Windows.Forms.Label
        Me.ButtonStartSolo = New System.Windows.Forms.Button
        Me.ButtonStartSingle = New System.Windows.Forms.Button
        Me.ButtonStartMulti = New System.Windows.Forms.Button
        Me.ButtonSound = New System.Windows.Forms.Button
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.BackColor = System.Drawing.Color.White
        Me.NumericUpDown3.Location = New System.Drawing.Point(381, 167)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(35, 20)
        Me.NumericUpDown3.TabIndex = 14
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(316, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "AI Difficulty:"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.BackColor = System.Drawing.Color.White
        Me.NumericUpDown2.Location = New System.Drawing.Point(382, 141)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(35, 20)
        Me.NumericUpDown2.TabIndex = 12
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(280, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Number of Rounds:"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.Color.White
        Me.NumericUpDown1.Location = New System.Drawing.Point(382, 115)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(35, 20)
        Me.NumericUpDown1.TabIndex = 10
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(280, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Number of Players:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GameToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(430, 24)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'GameToolStripMenuItem
        '
        Me.GameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoloToolStripMenuItem, Me.SinglePlayerToolStripMenuItem, Me.MultiplayerToolStripMenuItem, Me.NetworkGameToolStripMenuItem, Me.ToolStripSeparator4, Me.SoundItem, Me.ToolStripSeparator1, Me.HighScoresToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.GameToolStripMenuItem.Name = "GameToolStripMenuItem"
        Me.GameToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.GameToolStripMenuItem.Text = "Game"
        '
        'SoloToolStripMenuItem
        '
        Me.SoloToolStripMenuItem.Name = "SoloToolStripMenuItem"
        Me.SoloToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.SoloToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SoloToolStripMenuItem.Text = "Start Solo"
        '
        'SinglePlayerToolStripMenuItem
        '
        Me.SinglePlayerToolStripMenuItem.Name = "SinglePlayerToolStripMenuItem"
        Me.SinglePlayerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.SinglePlayerToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SinglePlayerToolStripMenuItem.Text = "Start Single Player"
        '
        'MultiplayerToolStripMenuItem
        '
        Me.MultiplayerToolStripMenuItem.Name = "MultiplayerToolStripMenuItem"
        Me.MultiplayerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.MultiplayerToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.MultiplayerToolStripMenuItem.Text = "Start Multiplayer"
        '
        'NetworkGameToolStripMenuItem
        '
        Me.NetworkGameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HostToolStripMenuItem, Me.HostCToolStripMenuItem, Me.JoinToolStripMenuItem})
        Me.NetworkGameToolStripMenuItem.Name = "NetworkGameToolStripMenuItem"
        Me.NetworkGameToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NetworkGameToolStripMenuItem.Text = "Network Game"
        '
        'HostToolStripMenuItem
        '
        Me.HostToolStripMenuItem.Name = "HostToolStripMenuItem"
        Me.HostToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.HostToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.HostToolStripMenuItem.Text = "Host Normal Game"
        '
        'HostCToolStripMenuItem
        '
        Me.HostCToolStripMenuItem.Name = "HostCToolStripMenuItem"
        Me.HostCToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.HostCToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.HostCToolStripMenuItem.Text = "Host Challenge Game"
        '
        'JoinToolStripMenuItem
        '
        Me.JoinToolStripMenuItem.Name = "JoinToolStripMenuItem"
        Me.JoinToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.JoinToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.JoinToolStripMenuItem.Text = "Join Game"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(189, 6)
        '
        'SoundItem
        '
        Me.SoundItem.CheckOnClick = True
        Me.SoundItem.Name = "SoundItem"
        Me.SoundItem.Size = New System.Drawing.Size(192, 22)
        Me.SoundItem.Text = "Sound"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'HighScoresToolStripMenuItem
        '
        Me.HighScoresToolStripMenuItem.Name = "HighScoresToolStripMenuItem"
        Me.HighScoresToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.HighScoresToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.HighScoresToolStripMenuItem.Text = "High Scores..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem1.Text = "Online Scoreboards..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(189, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickInstructionsToolStripMenuItem, Me.ContentsToolStripMenuItem, Me.ToolStripSeparator3, Me.HowDoIRegisterToolStripMenuItem, Me.RegisterPyramidToolStripMenuItem, Me.ToolStripSeparator5, Me.IPAddressToolStripMenuItem, Me.ToolStripSeparator6, Me.AboutToolStripMenuItem, Me.VisitDraleLixToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'QuickInstructionsToolStripMenuItem
        '
        Me.QuickInstructionsToolStripMenuItem.Name = "QuickInstructionsToolStripMenuItem"
        Me.QuickInstructionsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.QuickInstructionsToolStripMenuItem.Text = "Quick Instructions"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(204, 6)
        '
        'HowDoIRegisterToolStripMenuItem
        '
        Me.HowDoIRegisterToolStripMenuItem.Name = "HowDoIRegisterToolStripMenuItem"
        Me.HowDoIRegisterToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.HowDoIRegisterToolStripMenuItem.Text = "How do I register?"
        '
        'RegisterPyramidToolStripMenuItem
        '
        Me.RegisterPyramidToolStripMenuItem.Name = "RegisterPyramidToolStripMenuItem"
        Me.RegisterPyramidToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RegisterPyramidToolStripMenuItem.Text = "Enter Registration Info..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(204, 6)
        '
        'IPAddressToolStripMenuItem
        '
        Me.IPAddressToolStripMenuItem.Name = "IPAddressToolStripMenuItem"
        Me.IPAddressToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.IPAddressToolStripMenuItem.Text = "What is my IP Info?"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(204, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.AboutToolStripMenuItem.Text = "About Pyramid..."
        '
        'VisitDraleLixToolStripMenuItem
        '
        Me.VisitDraleLixToolStripMenuItem.Name = "VisitDraleLixToolStripMenuItem"
        Me.VisitDraleLixToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.VisitDraleLixToolStripMenuItem.Text = "Visit DraleLix"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(72, 175)
        Me.TextBox7.MaxLength = 30
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(181, 20)
        Me.TextBox7.TabIndex = 12
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(72, 149)
        Me.TextBox6.MaxLength = 30
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(181, 20)
        Me.TextBox6.TabIndex = 10
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(72, 123)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(181, 20)
        Me.TextBox5.TabIndex = 8
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(72, 97)
        Me.TextBox4.MaxLength = 30
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(181, 20)
        Me.TextBox4.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Player 3:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(72, 71)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(181, 20)
        Me.TextBox3.TabIndex = 4
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(72, 45)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(181, 20)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(72, 201)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(181, 20)
        Me.TextBox8.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox1.Location = New System.Drawing.Point(15, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 235)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Players"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(6, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Player 8:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Player 7:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Player 6:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Player 5:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Player 4:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Player 2:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Player 1:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(72, 19)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(181, 20)
        Me.TextBox1.TabIndex = 0
        '
        'CheckBoxChallenge
        '
        Me.CheckBoxChallenge.AutoSize = True
        Me.CheckBoxChallenge.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxChallenge.ForeColor = System.Drawing.Color.Silver
        Me.CheckBoxChallenge.Location = New System.Drawing.Point(313, 193)
        Me.CheckBoxChallenge.Name = "CheckBoxChallenge"
        Me.CheckBoxChallenge.Size = New System.Drawing.Size(103, 17)
        Me.CheckBoxChallenge.TabIndex = 17
        Me.CheckBoxChallenge.Text = "Challenge Mode"
        Me.CheckBoxChallenge.UseVisualStyleBackColor = False
        '
        'LabelCopyRight1
        '
        Me.LabelCopyRight1.AutoSize = True
        Me.LabelCopyRight1.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyRight1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRight1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopyRight1.Location = New System.Drawing.Point(285, 285)
        Me.LabelCopyRight1.Name = "LabelCopyRight1"
        Me.LabelCopyRight1.Size = New System.Drawing.Size(133, 9)
        Me.LabelCopyRight1.TabIndex = 18
        Me.LabelCopyRight1.Text = "Copyright © 2007 by DraleLix"
        '
        'LabelCopyRight2
        '
        Me.LabelCopyRight2.AutoSize = True
        Me.LabelCopyRight2.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyRight2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRight2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopyRight2.Location = New System.Drawing.Point(310, 296)
        Me.LabelCopyRight2.Name = "LabelCopyRight2"
        Me.LabelCopyRight2.Size = New System.Drawing.Size(73, 9)
        Me.LabelCopyRight2.TabIndex = 19
        Me.LabelCopyRight2.Text = "All Rights Reserved"
        '
        'LabelCopyRight3
        '
        Me.LabelCopyRight3.AutoSize = True
        Me.LabelCopyRight3.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyRight3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRight3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopyRight3.Location = New System.Drawing.Point(285, 263)
        Me.LabelCopyRight3.Name = "LabelCopyRight3"
        Me.LabelCopyRight3.Size = New System.Drawing.Size(117, 9)
        Me.LabelCopyRight3.TabIndex = 20
        Me.LabelCopyRight3.Text = "Pyramid™ and DraleLix™"
        '
        'LabelCopyRight4
        '
        Me.LabelCopyRight4.AutoSize = True
        Me.LabelCopyRight4.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyRight4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRight4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopyRight4.Location = New System.Drawing.Point(293, 274)
        Me.LabelCopyRight4.Name = "LabelCopyRight4"
        Me.LabelCopyRight4.Size = New System.Drawing.Size(124, 9)
        Me.LabelCopyRight4.TabIndex = 21
        Me.LabelCopyRight4.Text = "are trademarks of DraleLix"
        '
        'ButtonStartSolo
        '
        Me.ButtonStartSolo.Location = New System.Drawing.Point(15, 33)
        Me.ButtonStartSolo.Name = "ButtonStartSolo"
        Me.ButtonStartSolo.Size = New System.Drawing.Size(131, 23)
        Me.ButtonStartSolo.TabIndex = 22
        Me.ButtonStartSolo.Text = "Start Solo Game"
        Me.ButtonStartSolo.UseVisualStyleBackColor = True
        '
        'ButtonStartSingle
        '
        Me.ButtonStartSingle.Location = New System.Drawing.Point(152, 33)
        Me.ButtonStartSingle.Name = "ButtonStartSingle"
        Me.ButtonStartSingle.Size = New System.Drawing.Size(131, 23)
        Me.ButtonStartSingle.TabIndex = 23
        Me.ButtonStartSingle.Text = "Start Single Player"
        Me.ButtonStartSingle.UseVisualStyleBackColor = True
        '
        'ButtonStartMulti
        '
        Me.ButtonStartMulti.Location = New System.Drawing.Point(286, 33)
        Me.ButtonStartMulti.Name = "ButtonStartMulti"
        Me.ButtonStartMulti.Size = New System.Drawing.Size(131, 23)
        Me.ButtonStartMulti.TabIndex = 24
        Me.ButtonStartMulti.Text = "Start Multiplayer"
        Me.ButtonStartMulti.UseVisualStyleBackColor = True
        '
        'ButtonSound
        '
        Me.ButtonSound.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSound.BackgroundImage = My.Resources.Resources.sndOn
        Me.ButtonSound.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonSound.Location = New System.Drawing.Point(381, 216)
        Me.ButtonSound.Name = "ButtonSound"
        Me.ButtonSound.Size = New System.Drawing.Size(33, 32)
        Me.ButtonSound.TabIndex = 290
        Me.ButtonSound.UseVisualStyleBackColor = False
        '
        'frmStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.ClientSize = New System.Drawing.Size(430, 312)
        Me.Controls.Add(Me.ButtonSound)
        Me.Controls.Add(Me.ButtonStartMulti)
        Me.Controls.Add(Me.ButtonStartSingle)
        Me.Controls.Add(Me.ButtonStartSolo)
        Me.Controls.Add(Me.LabelCopyRight4)
        Me.Controls.Add(Me.LabelCopyRight3)
        Me.Controls.Add(Me.LabelCopyRight2)
        Me.Controls.Add(Me.LabelCopyRight1)
        Me.Controls.Add(Me.CheckBoxChallenge)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.NumericUpDown3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pyramid"
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoloToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SinglePlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiplayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NetworkGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HostToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JoinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HighScoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickInstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxChallenge As System.Windows.Forms.CheckBox
    Friend WithEvents HostCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SoundItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IPAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterPyramidToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HowDoIRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitDraleLixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelCopyRight1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRight2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRight3 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRight4 As System.Windows.Forms.Label
    Friend WithEvents ButtonStartSolo As System.Windows.Forms.Button
    Friend WithEvents ButtonStartSingle As System.Windows.Forms.Button
    Friend WithEvents ButtonStartMulti As System.Windows.Forms.Button
    Friend WithEvents ButtonSound As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
