Partial Class FrmGame
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGame))
        Me.ButtonNetwork = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonReady8 = New System.Windows.Forms.Button()
        Me.ButtonReady7 = New System.Windows.Forms.Button()
        Me.ButtonReady6 = New System.Windows.Forms.Button()
        Me.ButtonReady5 = New System.Windows.Forms.Button()
        Me.ButtonReady4 = New System.Windows.Forms.Button()
        Me.ButtonReady3 = New System.Windows.Forms.Button()
        Me.ButtonReady2 = New System.Windows.Forms.Button()
        Me.ButtonReady1 = New System.Windows.Forms.Button()
        Me.LabelScore7 = New System.Windows.Forms.Label()
        Me.LabelPlayer7 = New System.Windows.Forms.Label()
        Me.LabelScore6 = New System.Windows.Forms.Label()
        Me.LabelPlayer6 = New System.Windows.Forms.Label()
        Me.LabelScore5 = New System.Windows.Forms.Label()
        Me.LabelPlayer5 = New System.Windows.Forms.Label()
        Me.LabelScore4 = New System.Windows.Forms.Label()
        Me.LabelPlayer4 = New System.Windows.Forms.Label()
        Me.LabelScore3 = New System.Windows.Forms.Label()
        Me.LabelPlayer3 = New System.Windows.Forms.Label()
        Me.LabelScore2 = New System.Windows.Forms.Label()
        Me.LabelPlayer2 = New System.Windows.Forms.Label()
        Me.LabelScore1 = New System.Windows.Forms.Label()
        Me.LabelPlayer1 = New System.Windows.Forms.Label()
        Me.LabelScore0 = New System.Windows.Forms.Label()
        Me.LabelPlayer0 = New System.Windows.Forms.Label()
        Me.LabelRound = New System.Windows.Forms.Label()
        Me.ButtonSend = New System.Windows.Forms.Button()
        Me.TextBoxChatSend = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxChatMessages = New System.Windows.Forms.TextBox()
        Me.TextBoxMsg = New System.Windows.Forms.TextBox()
        Me.LabelGameTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LabelStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelIP = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TimerGame = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelTileTotal = New System.Windows.Forms.Label()
        Me.ButtonDie2 = New System.Windows.Forms.Button()
        Me.ButtonDie1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button400 = New System.Windows.Forms.Button()
        Me.Button301 = New System.Windows.Forms.Button()
        Me.Button311 = New System.Windows.Forms.Button()
        Me.Button300 = New System.Windows.Forms.Button()
        Me.Button310 = New System.Windows.Forms.Button()
        Me.Button202 = New System.Windows.Forms.Button()
        Me.Button212 = New System.Windows.Forms.Button()
        Me.Button222 = New System.Windows.Forms.Button()
        Me.Button201 = New System.Windows.Forms.Button()
        Me.Button211 = New System.Windows.Forms.Button()
        Me.Button221 = New System.Windows.Forms.Button()
        Me.Button200 = New System.Windows.Forms.Button()
        Me.Button210 = New System.Windows.Forms.Button()
        Me.Button220 = New System.Windows.Forms.Button()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.Button114 = New System.Windows.Forms.Button()
        Me.Button124 = New System.Windows.Forms.Button()
        Me.Button134 = New System.Windows.Forms.Button()
        Me.Button144 = New System.Windows.Forms.Button()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.Button113 = New System.Windows.Forms.Button()
        Me.Button123 = New System.Windows.Forms.Button()
        Me.Button133 = New System.Windows.Forms.Button()
        Me.Button143 = New System.Windows.Forms.Button()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.Button112 = New System.Windows.Forms.Button()
        Me.Button122 = New System.Windows.Forms.Button()
        Me.Button132 = New System.Windows.Forms.Button()
        Me.Button142 = New System.Windows.Forms.Button()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button111 = New System.Windows.Forms.Button()
        Me.Button121 = New System.Windows.Forms.Button()
        Me.Button131 = New System.Windows.Forms.Button()
        Me.Button141 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.Button110 = New System.Windows.Forms.Button()
        Me.Button120 = New System.Windows.Forms.Button()
        Me.Button130 = New System.Windows.Forms.Button()
        Me.Button140 = New System.Windows.Forms.Button()
        Me.Button006 = New System.Windows.Forms.Button()
        Me.Button016 = New System.Windows.Forms.Button()
        Me.Button026 = New System.Windows.Forms.Button()
        Me.Button036 = New System.Windows.Forms.Button()
        Me.Button046 = New System.Windows.Forms.Button()
        Me.Button056 = New System.Windows.Forms.Button()
        Me.Button066 = New System.Windows.Forms.Button()
        Me.Button005 = New System.Windows.Forms.Button()
        Me.Button015 = New System.Windows.Forms.Button()
        Me.Button025 = New System.Windows.Forms.Button()
        Me.Button035 = New System.Windows.Forms.Button()
        Me.Button045 = New System.Windows.Forms.Button()
        Me.Button055 = New System.Windows.Forms.Button()
        Me.Button065 = New System.Windows.Forms.Button()
        Me.Button004 = New System.Windows.Forms.Button()
        Me.Button014 = New System.Windows.Forms.Button()
        Me.Button024 = New System.Windows.Forms.Button()
        Me.Button034 = New System.Windows.Forms.Button()
        Me.Button044 = New System.Windows.Forms.Button()
        Me.Button054 = New System.Windows.Forms.Button()
        Me.Button064 = New System.Windows.Forms.Button()
        Me.Button003 = New System.Windows.Forms.Button()
        Me.Button013 = New System.Windows.Forms.Button()
        Me.Button023 = New System.Windows.Forms.Button()
        Me.Button033 = New System.Windows.Forms.Button()
        Me.Button043 = New System.Windows.Forms.Button()
        Me.Button053 = New System.Windows.Forms.Button()
        Me.Button063 = New System.Windows.Forms.Button()
        Me.Button002 = New System.Windows.Forms.Button()
        Me.Button012 = New System.Windows.Forms.Button()
        Me.Button022 = New System.Windows.Forms.Button()
        Me.Button032 = New System.Windows.Forms.Button()
        Me.Button042 = New System.Windows.Forms.Button()
        Me.Button052 = New System.Windows.Forms.Button()
        Me.Button062 = New System.Windows.Forms.Button()
        Me.Button001 = New System.Windows.Forms.Button()
        Me.Button011 = New System.Windows.Forms.Button()
        Me.Button021 = New System.Windows.Forms.Button()
        Me.Button031 = New System.Windows.Forms.Button()
        Me.Button041 = New System.Windows.Forms.Button()
        Me.Button051 = New System.Windows.Forms.Button()
        Me.Button061 = New System.Windows.Forms.Button()
        Me.Button000 = New System.Windows.Forms.Button()
        Me.Button010 = New System.Windows.Forms.Button()
        Me.Button020 = New System.Windows.Forms.Button()
        Me.Button030 = New System.Windows.Forms.Button()
        Me.Button040 = New System.Windows.Forms.Button()
        Me.Button050 = New System.Windows.Forms.Button()
        Me.Button060 = New System.Windows.Forms.Button()
        Me.TimerTurn = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonSound = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonNetwork
        '
        Me.ButtonNetwork.Location = New System.Drawing.Point(365, 1)
        Me.ButtonNetwork.Name = "ButtonNetwork"
        Me.ButtonNetwork.Size = New System.Drawing.Size(75, 23)
        Me.ButtonNetwork.TabIndex = 15
        Me.ButtonNetwork.Text = "Disconnect"
        Me.ButtonNetwork.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.LightGray
        Me.Label3.Location = New System.Drawing.Point(118, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Score"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.LightGray
        Me.Label4.Location = New System.Drawing.Point(22, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Players"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ButtonReady8)
        Me.GroupBox1.Controls.Add(Me.ButtonReady7)
        Me.GroupBox1.Controls.Add(Me.ButtonReady6)
        Me.GroupBox1.Controls.Add(Me.ButtonReady5)
        Me.GroupBox1.Controls.Add(Me.ButtonReady4)
        Me.GroupBox1.Controls.Add(Me.ButtonReady3)
        Me.GroupBox1.Controls.Add(Me.ButtonReady2)
        Me.GroupBox1.Controls.Add(Me.ButtonReady1)
        Me.GroupBox1.Controls.Add(Me.LabelScore7)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer7)
        Me.GroupBox1.Controls.Add(Me.LabelScore6)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer6)
        Me.GroupBox1.Controls.Add(Me.LabelScore5)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer5)
        Me.GroupBox1.Controls.Add(Me.LabelScore4)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer4)
        Me.GroupBox1.Controls.Add(Me.LabelScore3)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer3)
        Me.GroupBox1.Controls.Add(Me.LabelScore2)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer2)
        Me.GroupBox1.Controls.Add(Me.LabelScore1)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer1)
        Me.GroupBox1.Controls.Add(Me.LabelScore0)
        Me.GroupBox1.Controls.Add(Me.LabelPlayer0)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(16, 65)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(154, 192)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        '
        'ButtonReady8
        '
        Me.ButtonReady8.BackColor = System.Drawing.Color.Red
        Me.ButtonReady8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady8.ForeColor = System.Drawing.Color.White
        Me.ButtonReady8.Location = New System.Drawing.Point(105, 155)
        Me.ButtonReady8.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady8.Name = "ButtonReady8"
        Me.ButtonReady8.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady8.TabIndex = 119
        Me.ButtonReady8.Text = "N"
        Me.ButtonReady8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady8.UseVisualStyleBackColor = False
        Me.ButtonReady8.Visible = False
        '
        'ButtonReady7
        '
        Me.ButtonReady7.BackColor = System.Drawing.Color.Red
        Me.ButtonReady7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady7.ForeColor = System.Drawing.Color.White
        Me.ButtonReady7.Location = New System.Drawing.Point(105, 135)
        Me.ButtonReady7.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady7.Name = "ButtonReady7"
        Me.ButtonReady7.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady7.TabIndex = 118
        Me.ButtonReady7.Text = "N"
        Me.ButtonReady7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady7.UseVisualStyleBackColor = False
        Me.ButtonReady7.Visible = False
        '
        'ButtonReady6
        '
        Me.ButtonReady6.BackColor = System.Drawing.Color.Red
        Me.ButtonReady6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady6.ForeColor = System.Drawing.Color.White
        Me.ButtonReady6.Location = New System.Drawing.Point(105, 115)
        Me.ButtonReady6.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady6.Name = "ButtonReady6"
        Me.ButtonReady6.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady6.TabIndex = 117
        Me.ButtonReady6.Text = "N"
        Me.ButtonReady6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady6.UseVisualStyleBackColor = False
        Me.ButtonReady6.Visible = False
        '
        'ButtonReady5
        '
        Me.ButtonReady5.BackColor = System.Drawing.Color.Red
        Me.ButtonReady5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady5.ForeColor = System.Drawing.Color.White
        Me.ButtonReady5.Location = New System.Drawing.Point(105, 95)
        Me.ButtonReady5.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady5.Name = "ButtonReady5"
        Me.ButtonReady5.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady5.TabIndex = 116
        Me.ButtonReady5.Text = "N"
        Me.ButtonReady5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady5.UseVisualStyleBackColor = False
        Me.ButtonReady5.Visible = False
        '
        'ButtonReady4
        '
        Me.ButtonReady4.BackColor = System.Drawing.Color.Red
        Me.ButtonReady4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady4.ForeColor = System.Drawing.Color.White
        Me.ButtonReady4.Location = New System.Drawing.Point(105, 75)
        Me.ButtonReady4.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady4.Name = "ButtonReady4"
        Me.ButtonReady4.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady4.TabIndex = 115
        Me.ButtonReady4.Text = "N"
        Me.ButtonReady4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady4.UseVisualStyleBackColor = False
        Me.ButtonReady4.Visible = False
        '
        'ButtonReady3
        '
        Me.ButtonReady3.BackColor = System.Drawing.Color.Red
        Me.ButtonReady3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady3.ForeColor = System.Drawing.Color.White
        Me.ButtonReady3.Location = New System.Drawing.Point(105, 55)
        Me.ButtonReady3.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady3.Name = "ButtonReady3"
        Me.ButtonReady3.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady3.TabIndex = 114
        Me.ButtonReady3.Text = "N"
        Me.ButtonReady3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady3.UseVisualStyleBackColor = False
        Me.ButtonReady3.Visible = False
        '
        'ButtonReady2
        '
        Me.ButtonReady2.BackColor = System.Drawing.Color.Red
        Me.ButtonReady2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady2.ForeColor = System.Drawing.Color.White
        Me.ButtonReady2.Location = New System.Drawing.Point(105, 35)
        Me.ButtonReady2.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady2.Name = "ButtonReady2"
        Me.ButtonReady2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady2.TabIndex = 113
        Me.ButtonReady2.Text = "N"
        Me.ButtonReady2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady2.UseVisualStyleBackColor = False
        Me.ButtonReady2.Visible = False
        '
        'ButtonReady1
        '
        Me.ButtonReady1.BackColor = System.Drawing.Color.Red
        Me.ButtonReady1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonReady1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReady1.ForeColor = System.Drawing.Color.White
        Me.ButtonReady1.Location = New System.Drawing.Point(105, 15)
        Me.ButtonReady1.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonReady1.Name = "ButtonReady1"
        Me.ButtonReady1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonReady1.TabIndex = 101
        Me.ButtonReady1.Text = "N"
        Me.ButtonReady1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonReady1.UseVisualStyleBackColor = False
        Me.ButtonReady1.Visible = False
        '
        'LabelScore7
        '
        Me.LabelScore7.AutoSize = True
        Me.LabelScore7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore7.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore7.Location = New System.Drawing.Point(102, 157)
        Me.LabelScore7.Name = "LabelScore7"
        Me.LabelScore7.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore7.TabIndex = 112
        Me.LabelScore7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer7
        '
        Me.LabelPlayer7.AutoSize = True
        Me.LabelPlayer7.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer7.Location = New System.Drawing.Point(6, 160)
        Me.LabelPlayer7.Name = "LabelPlayer7"
        Me.LabelPlayer7.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer7.TabIndex = 111
        Me.LabelPlayer7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore6
        '
        Me.LabelScore6.AutoSize = True
        Me.LabelScore6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore6.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore6.Location = New System.Drawing.Point(102, 137)
        Me.LabelScore6.Name = "LabelScore6"
        Me.LabelScore6.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore6.TabIndex = 110
        Me.LabelScore6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer6
        '
        Me.LabelPlayer6.AutoSize = True
        Me.LabelPlayer6.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer6.Location = New System.Drawing.Point(6, 140)
        Me.LabelPlayer6.Name = "LabelPlayer6"
        Me.LabelPlayer6.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer6.TabIndex = 109
        Me.LabelPlayer6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore5
        '
        Me.LabelScore5.AutoSize = True
        Me.LabelScore5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore5.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore5.Location = New System.Drawing.Point(102, 117)
        Me.LabelScore5.Name = "LabelScore5"
        Me.LabelScore5.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore5.TabIndex = 108
        Me.LabelScore5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer5
        '
        Me.LabelPlayer5.AutoSize = True
        Me.LabelPlayer5.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer5.Location = New System.Drawing.Point(6, 120)
        Me.LabelPlayer5.Name = "LabelPlayer5"
        Me.LabelPlayer5.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer5.TabIndex = 107
        Me.LabelPlayer5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore4
        '
        Me.LabelScore4.AutoSize = True
        Me.LabelScore4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore4.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore4.Location = New System.Drawing.Point(102, 97)
        Me.LabelScore4.Name = "LabelScore4"
        Me.LabelScore4.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore4.TabIndex = 106
        Me.LabelScore4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer4
        '
        Me.LabelPlayer4.AutoSize = True
        Me.LabelPlayer4.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer4.Location = New System.Drawing.Point(6, 100)
        Me.LabelPlayer4.Name = "LabelPlayer4"
        Me.LabelPlayer4.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer4.TabIndex = 105
        Me.LabelPlayer4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore3
        '
        Me.LabelScore3.AutoSize = True
        Me.LabelScore3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore3.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore3.Location = New System.Drawing.Point(102, 78)
        Me.LabelScore3.Name = "LabelScore3"
        Me.LabelScore3.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore3.TabIndex = 104
        Me.LabelScore3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer3
        '
        Me.LabelPlayer3.AutoSize = True
        Me.LabelPlayer3.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer3.Location = New System.Drawing.Point(6, 80)
        Me.LabelPlayer3.Name = "LabelPlayer3"
        Me.LabelPlayer3.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer3.TabIndex = 103
        Me.LabelPlayer3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore2
        '
        Me.LabelScore2.AutoSize = True
        Me.LabelScore2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore2.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore2.Location = New System.Drawing.Point(102, 58)
        Me.LabelScore2.Name = "LabelScore2"
        Me.LabelScore2.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore2.TabIndex = 102
        Me.LabelScore2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer2
        '
        Me.LabelPlayer2.AutoSize = True
        Me.LabelPlayer2.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer2.Location = New System.Drawing.Point(6, 60)
        Me.LabelPlayer2.Name = "LabelPlayer2"
        Me.LabelPlayer2.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer2.TabIndex = 101
        Me.LabelPlayer2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore1
        '
        Me.LabelScore1.AutoSize = True
        Me.LabelScore1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore1.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore1.Location = New System.Drawing.Point(102, 38)
        Me.LabelScore1.Name = "LabelScore1"
        Me.LabelScore1.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore1.TabIndex = 100
        Me.LabelScore1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer1
        '
        Me.LabelPlayer1.AutoSize = True
        Me.LabelPlayer1.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer1.Location = New System.Drawing.Point(6, 40)
        Me.LabelPlayer1.Name = "LabelPlayer1"
        Me.LabelPlayer1.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer1.TabIndex = 99
        Me.LabelPlayer1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelScore0
        '
        Me.LabelScore0.AutoSize = True
        Me.LabelScore0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScore0.ForeColor = System.Drawing.Color.LightGray
        Me.LabelScore0.Location = New System.Drawing.Point(102, 18)
        Me.LabelScore0.Name = "LabelScore0"
        Me.LabelScore0.Size = New System.Drawing.Size(0, 17)
        Me.LabelScore0.TabIndex = 98
        Me.LabelScore0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPlayer0
        '
        Me.LabelPlayer0.AutoSize = True
        Me.LabelPlayer0.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPlayer0.Location = New System.Drawing.Point(6, 20)
        Me.LabelPlayer0.Name = "LabelPlayer0"
        Me.LabelPlayer0.Size = New System.Drawing.Size(0, 13)
        Me.LabelPlayer0.TabIndex = 97
        Me.LabelPlayer0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRound
        '
        Me.LabelRound.AutoSize = True
        Me.LabelRound.BackColor = System.Drawing.Color.Transparent
        Me.LabelRound.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRound.ForeColor = System.Drawing.Color.LightGray
        Me.LabelRound.Location = New System.Drawing.Point(12, 26)
        Me.LabelRound.Name = "LabelRound"
        Me.LabelRound.Size = New System.Drawing.Size(70, 20)
        Me.LabelRound.TabIndex = 102
        Me.LabelRound.Text = "Round 1"
        Me.LabelRound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonSend
        '
        Me.ButtonSend.BackColor = System.Drawing.Color.White
        Me.ButtonSend.ForeColor = System.Drawing.Color.Black
        Me.ButtonSend.Location = New System.Drawing.Point(326, 100)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSend.TabIndex = 2
        Me.ButtonSend.Text = "Send"
        Me.ButtonSend.UseVisualStyleBackColor = False
        '
        'TextBoxChatSend
        '
        Me.TextBoxChatSend.BackColor = System.Drawing.Color.White
        Me.TextBoxChatSend.ForeColor = System.Drawing.Color.Black
        Me.TextBoxChatSend.Location = New System.Drawing.Point(9, 103)
        Me.TextBoxChatSend.MaxLength = 100
        Me.TextBoxChatSend.Name = "TextBoxChatSend"
        Me.TextBoxChatSend.Size = New System.Drawing.Size(311, 20)
        Me.TextBoxChatSend.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.ButtonSend)
        Me.GroupBox3.Controls.Add(Me.TextBoxChatSend)
        Me.GroupBox3.Controls.Add(Me.TextBoxChatMessages)
        Me.GroupBox3.Controls.Add(Me.TextBoxMsg)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox3.Location = New System.Drawing.Point(16, 265)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox3.TabIndex = 104
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Network Chat:"
        '
        'TextBoxChatMessages
        '
        Me.TextBoxChatMessages.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxChatMessages.ForeColor = System.Drawing.Color.Black
        Me.TextBoxChatMessages.Location = New System.Drawing.Point(9, 19)
        Me.TextBoxChatMessages.MaxLength = 0
        Me.TextBoxChatMessages.Multiline = True
        Me.TextBoxChatMessages.Name = "TextBoxChatMessages"
        Me.TextBoxChatMessages.ReadOnly = True
        Me.TextBoxChatMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxChatMessages.Size = New System.Drawing.Size(399, 78)
        Me.TextBoxChatMessages.TabIndex = 0
        '
        'TextBoxMsg
        '
        Me.TextBoxMsg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxMsg.ForeColor = System.Drawing.Color.Black
        Me.TextBoxMsg.Location = New System.Drawing.Point(9, 19)
        Me.TextBoxMsg.MaxLength = 0
        Me.TextBoxMsg.Multiline = True
        Me.TextBoxMsg.Name = "TextBoxMsg"
        Me.TextBoxMsg.ReadOnly = True
        Me.TextBoxMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxMsg.Size = New System.Drawing.Size(399, 104)
        Me.TextBoxMsg.TabIndex = 3
        '
        'LabelGameTime
        '
        Me.LabelGameTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelGameTime.ForeColor = System.Drawing.Color.Black
        Me.LabelGameTime.Name = "LabelGameTime"
        Me.LabelGameTime.Size = New System.Drawing.Size(433, 17)
        Me.LabelGameTime.Spring = True
        Me.LabelGameTime.Text = "0:00"
        Me.LabelGameTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelStatus, Me.LabelGameTime})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 410)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(448, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 105
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LabelStatus
        '
        Me.LabelStatus.BackColor = System.Drawing.Color.Transparent
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(0, 17)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(140, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "IP Address:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelIP
        '
        Me.LabelIP.AutoSize = True
        Me.LabelIP.BackColor = System.Drawing.Color.Transparent
        Me.LabelIP.ForeColor = System.Drawing.Color.Black
        Me.LabelIP.Location = New System.Drawing.Point(272, 4)
        Me.LabelIP.Name = "LabelIP"
        Me.LabelIP.Size = New System.Drawing.Size(0, 13)
        Me.LabelIP.TabIndex = 107
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(374, 77)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 39)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "Start Game"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TimerGame
        '
        Me.TimerGame.Interval = 1000
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "button_gray.png")
        Me.ImageList1.Images.SetKeyName(1, "button_purple.png")
        '
        'LabelTileTotal
        '
        Me.LabelTileTotal.AutoSize = True
        Me.LabelTileTotal.BackColor = System.Drawing.Color.Transparent
        Me.LabelTileTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTileTotal.ForeColor = System.Drawing.Color.LightGray
        Me.LabelTileTotal.Location = New System.Drawing.Point(396, 163)
        Me.LabelTileTotal.Name = "LabelTileTotal"
        Me.LabelTileTotal.Size = New System.Drawing.Size(18, 20)
        Me.LabelTileTotal.TabIndex = 200
        Me.LabelTileTotal.Text = "0"
        Me.LabelTileTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonDie2
        '
        Me.ButtonDie2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.ButtonDie2.ForeColor = System.Drawing.Color.Black
        Me.ButtonDie2.Location = New System.Drawing.Point(410, 35)
        Me.ButtonDie2.Name = "ButtonDie2"
        Me.ButtonDie2.Size = New System.Drawing.Size(30, 30)
        Me.ButtonDie2.TabIndex = 199
        Me.ButtonDie2.UseVisualStyleBackColor = False
        '
        'ButtonDie1
        '
        Me.ButtonDie1.BackColor = System.Drawing.Color.IndianRed
        Me.ButtonDie1.ForeColor = System.Drawing.Color.Black
        Me.ButtonDie1.Location = New System.Drawing.Point(374, 35)
        Me.ButtonDie1.Name = "ButtonDie1"
        Me.ButtonDie1.Size = New System.Drawing.Size(30, 30)
        Me.ButtonDie1.TabIndex = 198
        Me.ButtonDie1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightGray
        Me.Label2.Location = New System.Drawing.Point(370, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "Tile Total"
        '
        'Button400
        '
        Me.Button400.BackColor = System.Drawing.Color.Gainsboro
        Me.Button400.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button400.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button400.FlatAppearance.BorderSize = 0
        Me.Button400.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button400.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button400.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button400.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button400.ForeColor = System.Drawing.Color.Black
        Me.Button400.ImageIndex = 0
        Me.Button400.ImageList = Me.ImageList1
        Me.Button400.Location = New System.Drawing.Point(263, 131)
        Me.Button400.Margin = New System.Windows.Forms.Padding(0)
        Me.Button400.Name = "Button400"
        Me.Button400.Size = New System.Drawing.Size(31, 31)
        Me.Button400.TabIndex = 288
        Me.Button400.Tag = "0"
        Me.Button400.Text = "1"
        Me.Button400.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button400.UseVisualStyleBackColor = False
        '
        'Button301
        '
        Me.Button301.BackColor = System.Drawing.Color.Gainsboro
        Me.Button301.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button301.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button301.FlatAppearance.BorderSize = 0
        Me.Button301.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button301.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button301.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button301.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button301.ForeColor = System.Drawing.Color.Black
        Me.Button301.ImageIndex = 0
        Me.Button301.ImageList = Me.ImageList1
        Me.Button301.Location = New System.Drawing.Point(249, 145)
        Me.Button301.Margin = New System.Windows.Forms.Padding(0)
        Me.Button301.Name = "Button301"
        Me.Button301.Size = New System.Drawing.Size(31, 31)
        Me.Button301.TabIndex = 287
        Me.Button301.Tag = "0"
        Me.Button301.Text = "2"
        Me.Button301.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button301.UseVisualStyleBackColor = False
        '
        'Button311
        '
        Me.Button311.BackColor = System.Drawing.Color.Gainsboro
        Me.Button311.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button311.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button311.FlatAppearance.BorderSize = 0
        Me.Button311.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button311.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button311.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button311.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button311.ForeColor = System.Drawing.Color.Black
        Me.Button311.ImageIndex = 0
        Me.Button311.ImageList = Me.ImageList1
        Me.Button311.Location = New System.Drawing.Point(275, 145)
        Me.Button311.Margin = New System.Windows.Forms.Padding(0)
        Me.Button311.Name = "Button311"
        Me.Button311.Size = New System.Drawing.Size(31, 31)
        Me.Button311.TabIndex = 286
        Me.Button311.Tag = "0"
        Me.Button311.Text = "2"
        Me.Button311.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button311.UseVisualStyleBackColor = False
        '
        'Button300
        '
        Me.Button300.BackColor = System.Drawing.Color.Gainsboro
        Me.Button300.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button300.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button300.FlatAppearance.BorderSize = 0
        Me.Button300.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button300.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button300.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button300.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button300.ForeColor = System.Drawing.Color.Black
        Me.Button300.ImageIndex = 0
        Me.Button300.ImageList = Me.ImageList1
        Me.Button300.Location = New System.Drawing.Point(249, 118)
        Me.Button300.Margin = New System.Windows.Forms.Padding(0)
        Me.Button300.Name = "Button300"
        Me.Button300.Size = New System.Drawing.Size(31, 31)
        Me.Button300.TabIndex = 285
        Me.Button300.Tag = "0"
        Me.Button300.Text = "2"
        Me.Button300.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button300.UseVisualStyleBackColor = False
        '
        'Button310
        '
        Me.Button310.BackColor = System.Drawing.Color.Gainsboro
        Me.Button310.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button310.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button310.FlatAppearance.BorderSize = 0
        Me.Button310.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button310.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button310.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button310.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button310.ForeColor = System.Drawing.Color.Black
        Me.Button310.ImageIndex = 0
        Me.Button310.ImageList = Me.ImageList1
        Me.Button310.Location = New System.Drawing.Point(275, 118)
        Me.Button310.Margin = New System.Windows.Forms.Padding(0)
        Me.Button310.Name = "Button310"
        Me.Button310.Size = New System.Drawing.Size(31, 31)
        Me.Button310.TabIndex = 284
        Me.Button310.Tag = "0"
        Me.Button310.Text = "2"
        Me.Button310.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button310.UseVisualStyleBackColor = False
        '
        'Button202
        '
        Me.Button202.BackColor = System.Drawing.Color.Gainsboro
        Me.Button202.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button202.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button202.FlatAppearance.BorderSize = 0
        Me.Button202.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button202.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button202.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button202.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button202.ForeColor = System.Drawing.Color.Black
        Me.Button202.ImageIndex = 0
        Me.Button202.ImageList = Me.ImageList1
        Me.Button202.Location = New System.Drawing.Point(232, 160)
        Me.Button202.Margin = New System.Windows.Forms.Padding(0)
        Me.Button202.Name = "Button202"
        Me.Button202.Size = New System.Drawing.Size(31, 31)
        Me.Button202.TabIndex = 283
        Me.Button202.Tag = "0"
        Me.Button202.Text = "3"
        Me.Button202.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button202.UseVisualStyleBackColor = False
        '
        'Button212
        '
        Me.Button212.BackColor = System.Drawing.Color.Gainsboro
        Me.Button212.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button212.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button212.FlatAppearance.BorderSize = 0
        Me.Button212.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button212.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button212.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button212.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button212.ForeColor = System.Drawing.Color.Black
        Me.Button212.ImageIndex = 0
        Me.Button212.ImageList = Me.ImageList1
        Me.Button212.Location = New System.Drawing.Point(258, 160)
        Me.Button212.Margin = New System.Windows.Forms.Padding(0)
        Me.Button212.Name = "Button212"
        Me.Button212.Size = New System.Drawing.Size(31, 31)
        Me.Button212.TabIndex = 282
        Me.Button212.Tag = "0"
        Me.Button212.Text = "3"
        Me.Button212.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button212.UseVisualStyleBackColor = False
        '
        'Button222
        '
        Me.Button222.BackColor = System.Drawing.Color.Gainsboro
        Me.Button222.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button222.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button222.FlatAppearance.BorderSize = 0
        Me.Button222.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button222.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button222.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button222.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button222.ForeColor = System.Drawing.Color.Black
        Me.Button222.ImageIndex = 0
        Me.Button222.ImageList = Me.ImageList1
        Me.Button222.Location = New System.Drawing.Point(284, 160)
        Me.Button222.Margin = New System.Windows.Forms.Padding(0)
        Me.Button222.Name = "Button222"
        Me.Button222.Size = New System.Drawing.Size(31, 31)
        Me.Button222.TabIndex = 281
        Me.Button222.Tag = "0"
        Me.Button222.Text = "3"
        Me.Button222.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button222.UseVisualStyleBackColor = False
        '
        'Button201
        '
        Me.Button201.BackColor = System.Drawing.Color.Gainsboro
        Me.Button201.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button201.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button201.FlatAppearance.BorderSize = 0
        Me.Button201.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button201.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button201.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button201.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button201.ForeColor = System.Drawing.Color.Black
        Me.Button201.ImageIndex = 0
        Me.Button201.ImageList = Me.ImageList1
        Me.Button201.Location = New System.Drawing.Point(232, 133)
        Me.Button201.Margin = New System.Windows.Forms.Padding(0)
        Me.Button201.Name = "Button201"
        Me.Button201.Size = New System.Drawing.Size(31, 31)
        Me.Button201.TabIndex = 280
        Me.Button201.Tag = "0"
        Me.Button201.Text = "3"
        Me.Button201.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button201.UseVisualStyleBackColor = False
        '
        'Button211
        '
        Me.Button211.BackColor = System.Drawing.Color.Gainsboro
        Me.Button211.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button211.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button211.FlatAppearance.BorderSize = 0
        Me.Button211.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button211.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button211.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button211.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button211.ForeColor = System.Drawing.Color.Black
        Me.Button211.ImageIndex = 0
        Me.Button211.ImageList = Me.ImageList1
        Me.Button211.Location = New System.Drawing.Point(258, 133)
        Me.Button211.Margin = New System.Windows.Forms.Padding(0)
        Me.Button211.Name = "Button211"
        Me.Button211.Size = New System.Drawing.Size(31, 31)
        Me.Button211.TabIndex = 279
        Me.Button211.Tag = "0"
        Me.Button211.Text = "3"
        Me.Button211.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button211.UseVisualStyleBackColor = False
        '
        'Button221
        '
        Me.Button221.BackColor = System.Drawing.Color.Gainsboro
        Me.Button221.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button221.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button221.FlatAppearance.BorderSize = 0
        Me.Button221.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button221.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button221.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button221.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button221.ForeColor = System.Drawing.Color.Black
        Me.Button221.ImageIndex = 0
        Me.Button221.ImageList = Me.ImageList1
        Me.Button221.Location = New System.Drawing.Point(284, 133)
        Me.Button221.Margin = New System.Windows.Forms.Padding(0)
        Me.Button221.Name = "Button221"
        Me.Button221.Size = New System.Drawing.Size(31, 31)
        Me.Button221.TabIndex = 278
        Me.Button221.Tag = "0"
        Me.Button221.Text = "3"
        Me.Button221.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button221.UseVisualStyleBackColor = False
        '
        'Button200
        '
        Me.Button200.BackColor = System.Drawing.Color.Gainsboro
        Me.Button200.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button200.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button200.FlatAppearance.BorderSize = 0
        Me.Button200.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button200.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button200.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button200.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button200.ForeColor = System.Drawing.Color.Black
        Me.Button200.ImageIndex = 0
        Me.Button200.ImageList = Me.ImageList1
        Me.Button200.Location = New System.Drawing.Point(232, 106)
        Me.Button200.Margin = New System.Windows.Forms.Padding(0)
        Me.Button200.Name = "Button200"
        Me.Button200.Size = New System.Drawing.Size(31, 31)
        Me.Button200.TabIndex = 277
        Me.Button200.Tag = "0"
        Me.Button200.Text = "3"
        Me.Button200.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button200.UseVisualStyleBackColor = False
        '
        'Button210
        '
        Me.Button210.BackColor = System.Drawing.Color.Gainsboro
        Me.Button210.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button210.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button210.FlatAppearance.BorderSize = 0
        Me.Button210.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button210.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button210.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button210.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button210.ForeColor = System.Drawing.Color.Black
        Me.Button210.ImageIndex = 0
        Me.Button210.ImageList = Me.ImageList1
        Me.Button210.Location = New System.Drawing.Point(258, 106)
        Me.Button210.Margin = New System.Windows.Forms.Padding(0)
        Me.Button210.Name = "Button210"
        Me.Button210.Size = New System.Drawing.Size(31, 31)
        Me.Button210.TabIndex = 276
        Me.Button210.Tag = "0"
        Me.Button210.Text = "3"
        Me.Button210.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button210.UseVisualStyleBackColor = False
        '
        'Button220
        '
        Me.Button220.BackColor = System.Drawing.Color.Gainsboro
        Me.Button220.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button220.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button220.FlatAppearance.BorderSize = 0
        Me.Button220.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button220.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button220.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button220.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button220.ForeColor = System.Drawing.Color.Black
        Me.Button220.ImageIndex = 0
        Me.Button220.ImageList = Me.ImageList1
        Me.Button220.Location = New System.Drawing.Point(284, 106)
        Me.Button220.Margin = New System.Windows.Forms.Padding(0)
        Me.Button220.Name = "Button220"
        Me.Button220.Size = New System.Drawing.Size(31, 31)
        Me.Button220.TabIndex = 275
        Me.Button220.Tag = "0"
        Me.Button220.Text = "3"
        Me.Button220.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button220.UseVisualStyleBackColor = False
        '
        'Button104
        '
        Me.Button104.BackColor = System.Drawing.Color.Gainsboro
        Me.Button104.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button104.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button104.FlatAppearance.BorderSize = 0
        Me.Button104.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button104.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button104.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button104.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button104.ForeColor = System.Drawing.Color.Black
        Me.Button104.ImageIndex = 0
        Me.Button104.ImageList = Me.ImageList1
        Me.Button104.Location = New System.Drawing.Point(203, 190)
        Me.Button104.Margin = New System.Windows.Forms.Padding(0)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(31, 31)
        Me.Button104.TabIndex = 274
        Me.Button104.Tag = "0"
        Me.Button104.Text = "5"
        Me.Button104.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button104.UseVisualStyleBackColor = False
        '
        'Button114
        '
        Me.Button114.BackColor = System.Drawing.Color.Gainsboro
        Me.Button114.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button114.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button114.FlatAppearance.BorderSize = 0
        Me.Button114.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button114.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button114.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button114.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button114.ForeColor = System.Drawing.Color.Black
        Me.Button114.ImageIndex = 0
        Me.Button114.ImageList = Me.ImageList1
        Me.Button114.Location = New System.Drawing.Point(229, 190)
        Me.Button114.Margin = New System.Windows.Forms.Padding(0)
        Me.Button114.Name = "Button114"
        Me.Button114.Size = New System.Drawing.Size(31, 31)
        Me.Button114.TabIndex = 273
        Me.Button114.Tag = "0"
        Me.Button114.Text = "5"
        Me.Button114.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button114.UseVisualStyleBackColor = False
        '
        'Button124
        '
        Me.Button124.BackColor = System.Drawing.Color.Gainsboro
        Me.Button124.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button124.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button124.FlatAppearance.BorderSize = 0
        Me.Button124.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button124.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button124.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button124.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button124.ForeColor = System.Drawing.Color.Black
        Me.Button124.ImageIndex = 0
        Me.Button124.ImageList = Me.ImageList1
        Me.Button124.Location = New System.Drawing.Point(255, 190)
        Me.Button124.Margin = New System.Windows.Forms.Padding(0)
        Me.Button124.Name = "Button124"
        Me.Button124.Size = New System.Drawing.Size(31, 31)
        Me.Button124.TabIndex = 272
        Me.Button124.Tag = "0"
        Me.Button124.Text = "5"
        Me.Button124.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button124.UseVisualStyleBackColor = False
        '
        'Button134
        '
        Me.Button134.BackColor = System.Drawing.Color.Gainsboro
        Me.Button134.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button134.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button134.FlatAppearance.BorderSize = 0
        Me.Button134.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button134.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button134.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button134.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button134.ForeColor = System.Drawing.Color.Black
        Me.Button134.ImageIndex = 0
        Me.Button134.ImageList = Me.ImageList1
        Me.Button134.Location = New System.Drawing.Point(281, 190)
        Me.Button134.Margin = New System.Windows.Forms.Padding(0)
        Me.Button134.Name = "Button134"
        Me.Button134.Size = New System.Drawing.Size(31, 31)
        Me.Button134.TabIndex = 271
        Me.Button134.Tag = "0"
        Me.Button134.Text = "5"
        Me.Button134.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button134.UseVisualStyleBackColor = False
        '
        'Button144
        '
        Me.Button144.BackColor = System.Drawing.Color.Gainsboro
        Me.Button144.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button144.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button144.FlatAppearance.BorderSize = 0
        Me.Button144.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button144.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button144.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button144.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button144.ForeColor = System.Drawing.Color.Black
        Me.Button144.ImageIndex = 0
        Me.Button144.ImageList = Me.ImageList1
        Me.Button144.Location = New System.Drawing.Point(307, 190)
        Me.Button144.Margin = New System.Windows.Forms.Padding(0)
        Me.Button144.Name = "Button144"
        Me.Button144.Size = New System.Drawing.Size(31, 31)
        Me.Button144.TabIndex = 270
        Me.Button144.Tag = "0"
        Me.Button144.Text = "5"
        Me.Button144.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button144.UseVisualStyleBackColor = False
        '
        'Button103
        '
        Me.Button103.BackColor = System.Drawing.Color.Gainsboro
        Me.Button103.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button103.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button103.FlatAppearance.BorderSize = 0
        Me.Button103.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button103.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button103.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button103.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button103.ForeColor = System.Drawing.Color.Black
        Me.Button103.ImageIndex = 0
        Me.Button103.ImageList = Me.ImageList1
        Me.Button103.Location = New System.Drawing.Point(203, 163)
        Me.Button103.Margin = New System.Windows.Forms.Padding(0)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(31, 31)
        Me.Button103.TabIndex = 269
        Me.Button103.Tag = "0"
        Me.Button103.Text = "5"
        Me.Button103.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button103.UseVisualStyleBackColor = False
        '
        'Button113
        '
        Me.Button113.BackColor = System.Drawing.Color.Gainsboro
        Me.Button113.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button113.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button113.FlatAppearance.BorderSize = 0
        Me.Button113.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button113.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button113.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button113.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button113.ForeColor = System.Drawing.Color.Black
        Me.Button113.ImageIndex = 0
        Me.Button113.ImageList = Me.ImageList1
        Me.Button113.Location = New System.Drawing.Point(229, 163)
        Me.Button113.Margin = New System.Windows.Forms.Padding(0)
        Me.Button113.Name = "Button113"
        Me.Button113.Size = New System.Drawing.Size(31, 31)
        Me.Button113.TabIndex = 268
        Me.Button113.Tag = "0"
        Me.Button113.Text = "5"
        Me.Button113.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button113.UseVisualStyleBackColor = False
        '
        'Button123
        '
        Me.Button123.BackColor = System.Drawing.Color.Gainsboro
        Me.Button123.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button123.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button123.FlatAppearance.BorderSize = 0
        Me.Button123.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button123.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button123.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button123.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button123.ForeColor = System.Drawing.Color.Black
        Me.Button123.ImageIndex = 0
        Me.Button123.ImageList = Me.ImageList1
        Me.Button123.Location = New System.Drawing.Point(255, 163)
        Me.Button123.Margin = New System.Windows.Forms.Padding(0)
        Me.Button123.Name = "Button123"
        Me.Button123.Size = New System.Drawing.Size(31, 31)
        Me.Button123.TabIndex = 267
        Me.Button123.Tag = "0"
        Me.Button123.Text = "5"
        Me.Button123.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button123.UseVisualStyleBackColor = False
        '
        'Button133
        '
        Me.Button133.BackColor = System.Drawing.Color.Gainsboro
        Me.Button133.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button133.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button133.FlatAppearance.BorderSize = 0
        Me.Button133.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button133.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button133.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button133.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button133.ForeColor = System.Drawing.Color.Black
        Me.Button133.ImageIndex = 0
        Me.Button133.ImageList = Me.ImageList1
        Me.Button133.Location = New System.Drawing.Point(281, 163)
        Me.Button133.Margin = New System.Windows.Forms.Padding(0)
        Me.Button133.Name = "Button133"
        Me.Button133.Size = New System.Drawing.Size(31, 31)
        Me.Button133.TabIndex = 266
        Me.Button133.Tag = "0"
        Me.Button133.Text = "5"
        Me.Button133.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button133.UseVisualStyleBackColor = False
        '
        'Button143
        '
        Me.Button143.BackColor = System.Drawing.Color.Gainsboro
        Me.Button143.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button143.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button143.FlatAppearance.BorderSize = 0
        Me.Button143.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button143.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button143.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button143.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button143.ForeColor = System.Drawing.Color.Black
        Me.Button143.ImageIndex = 0
        Me.Button143.ImageList = Me.ImageList1
        Me.Button143.Location = New System.Drawing.Point(307, 163)
        Me.Button143.Margin = New System.Windows.Forms.Padding(0)
        Me.Button143.Name = "Button143"
        Me.Button143.Size = New System.Drawing.Size(31, 31)
        Me.Button143.TabIndex = 265
        Me.Button143.Tag = "0"
        Me.Button143.Text = "5"
        Me.Button143.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button143.UseVisualStyleBackColor = False
        '
        'Button102
        '
        Me.Button102.BackColor = System.Drawing.Color.Gainsboro
        Me.Button102.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button102.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button102.FlatAppearance.BorderSize = 0
        Me.Button102.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button102.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button102.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button102.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button102.ForeColor = System.Drawing.Color.Black
        Me.Button102.ImageIndex = 0
        Me.Button102.ImageList = Me.ImageList1
        Me.Button102.Location = New System.Drawing.Point(203, 136)
        Me.Button102.Margin = New System.Windows.Forms.Padding(0)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(31, 31)
        Me.Button102.TabIndex = 264
        Me.Button102.Tag = "0"
        Me.Button102.Text = "5"
        Me.Button102.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button102.UseVisualStyleBackColor = False
        '
        'Button112
        '
        Me.Button112.BackColor = System.Drawing.Color.Gainsboro
        Me.Button112.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button112.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button112.FlatAppearance.BorderSize = 0
        Me.Button112.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button112.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button112.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button112.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button112.ForeColor = System.Drawing.Color.Black
        Me.Button112.ImageIndex = 0
        Me.Button112.ImageList = Me.ImageList1
        Me.Button112.Location = New System.Drawing.Point(229, 136)
        Me.Button112.Margin = New System.Windows.Forms.Padding(0)
        Me.Button112.Name = "Button112"
        Me.Button112.Size = New System.Drawing.Size(31, 31)
        Me.Button112.TabIndex = 263
        Me.Button112.Tag = "0"
        Me.Button112.Text = "5"
        Me.Button112.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button112.UseVisualStyleBackColor = False
        '
        'Button122
        '
        Me.Button122.BackColor = System.Drawing.Color.Gainsboro
        Me.Button122.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button122.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button122.FlatAppearance.BorderSize = 0
        Me.Button122.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button122.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button122.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button122.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button122.ForeColor = System.Drawing.Color.Black
        Me.Button122.ImageIndex = 0
        Me.Button122.ImageList = Me.ImageList1
        Me.Button122.Location = New System.Drawing.Point(255, 136)
        Me.Button122.Margin = New System.Windows.Forms.Padding(0)
        Me.Button122.Name = "Button122"
        Me.Button122.Size = New System.Drawing.Size(31, 31)
        Me.Button122.TabIndex = 262
        Me.Button122.Tag = "0"
        Me.Button122.Text = "5"
        Me.Button122.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button122.UseVisualStyleBackColor = False
        '
        'Button132
        '
        Me.Button132.BackColor = System.Drawing.Color.Gainsboro
        Me.Button132.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button132.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button132.FlatAppearance.BorderSize = 0
        Me.Button132.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button132.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button132.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button132.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button132.ForeColor = System.Drawing.Color.Black
        Me.Button132.ImageIndex = 0
        Me.Button132.ImageList = Me.ImageList1
        Me.Button132.Location = New System.Drawing.Point(281, 136)
        Me.Button132.Margin = New System.Windows.Forms.Padding(0)
        Me.Button132.Name = "Button132"
        Me.Button132.Size = New System.Drawing.Size(31, 31)
        Me.Button132.TabIndex = 261
        Me.Button132.Tag = "0"
        Me.Button132.Text = "5"
        Me.Button132.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button132.UseVisualStyleBackColor = False
        '
        'Button142
        '
        Me.Button142.BackColor = System.Drawing.Color.Gainsboro
        Me.Button142.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button142.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button142.FlatAppearance.BorderSize = 0
        Me.Button142.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button142.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button142.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button142.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button142.ForeColor = System.Drawing.Color.Black
        Me.Button142.ImageIndex = 0
        Me.Button142.ImageList = Me.ImageList1
        Me.Button142.Location = New System.Drawing.Point(307, 136)
        Me.Button142.Margin = New System.Windows.Forms.Padding(0)
        Me.Button142.Name = "Button142"
        Me.Button142.Size = New System.Drawing.Size(31, 31)
        Me.Button142.TabIndex = 260
        Me.Button142.Tag = "0"
        Me.Button142.Text = "5"
        Me.Button142.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button142.UseVisualStyleBackColor = False
        '
        'Button101
        '
        Me.Button101.BackColor = System.Drawing.Color.Gainsboro
        Me.Button101.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button101.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button101.FlatAppearance.BorderSize = 0
        Me.Button101.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button101.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button101.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button101.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button101.ForeColor = System.Drawing.Color.Black
        Me.Button101.ImageIndex = 0
        Me.Button101.ImageList = Me.ImageList1
        Me.Button101.Location = New System.Drawing.Point(203, 109)
        Me.Button101.Margin = New System.Windows.Forms.Padding(0)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(31, 31)
        Me.Button101.TabIndex = 259
        Me.Button101.Tag = "0"
        Me.Button101.Text = "5"
        Me.Button101.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button101.UseVisualStyleBackColor = False
        '
        'Button111
        '
        Me.Button111.BackColor = System.Drawing.Color.Gainsboro
        Me.Button111.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button111.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button111.FlatAppearance.BorderSize = 0
        Me.Button111.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button111.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button111.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button111.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button111.ForeColor = System.Drawing.Color.Black
        Me.Button111.ImageIndex = 0
        Me.Button111.ImageList = Me.ImageList1
        Me.Button111.Location = New System.Drawing.Point(229, 109)
        Me.Button111.Margin = New System.Windows.Forms.Padding(0)
        Me.Button111.Name = "Button111"
        Me.Button111.Size = New System.Drawing.Size(31, 31)
        Me.Button111.TabIndex = 258
        Me.Button111.Tag = "0"
        Me.Button111.Text = "5"
        Me.Button111.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button111.UseVisualStyleBackColor = False
        '
        'Button121
        '
        Me.Button121.BackColor = System.Drawing.Color.Gainsboro
        Me.Button121.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button121.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button121.FlatAppearance.BorderSize = 0
        Me.Button121.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button121.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button121.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button121.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button121.ForeColor = System.Drawing.Color.Black
        Me.Button121.ImageIndex = 0
        Me.Button121.ImageList = Me.ImageList1
        Me.Button121.Location = New System.Drawing.Point(255, 109)
        Me.Button121.Margin = New System.Windows.Forms.Padding(0)
        Me.Button121.Name = "Button121"
        Me.Button121.Size = New System.Drawing.Size(31, 31)
        Me.Button121.TabIndex = 257
        Me.Button121.Tag = "0"
        Me.Button121.Text = "5"
        Me.Button121.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button121.UseVisualStyleBackColor = False
        '
        'Button131
        '
        Me.Button131.BackColor = System.Drawing.Color.Gainsboro
        Me.Button131.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button131.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button131.FlatAppearance.BorderSize = 0
        Me.Button131.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button131.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button131.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button131.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button131.ForeColor = System.Drawing.Color.Black
        Me.Button131.ImageIndex = 0
        Me.Button131.ImageList = Me.ImageList1
        Me.Button131.Location = New System.Drawing.Point(281, 109)
        Me.Button131.Margin = New System.Windows.Forms.Padding(0)
        Me.Button131.Name = "Button131"
        Me.Button131.Size = New System.Drawing.Size(31, 31)
        Me.Button131.TabIndex = 256
        Me.Button131.Tag = "0"
        Me.Button131.Text = "5"
        Me.Button131.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button131.UseVisualStyleBackColor = False
        '
        'Button141
        '
        Me.Button141.BackColor = System.Drawing.Color.Gainsboro
        Me.Button141.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button141.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button141.FlatAppearance.BorderSize = 0
        Me.Button141.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button141.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button141.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button141.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button141.ForeColor = System.Drawing.Color.Black
        Me.Button141.ImageIndex = 0
        Me.Button141.ImageList = Me.ImageList1
        Me.Button141.Location = New System.Drawing.Point(307, 109)
        Me.Button141.Margin = New System.Windows.Forms.Padding(0)
        Me.Button141.Name = "Button141"
        Me.Button141.Size = New System.Drawing.Size(31, 31)
        Me.Button141.TabIndex = 255
        Me.Button141.Tag = "0"
        Me.Button141.Text = "5"
        Me.Button141.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button141.UseVisualStyleBackColor = False
        '
        'Button100
        '
        Me.Button100.BackColor = System.Drawing.Color.Gainsboro
        Me.Button100.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button100.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button100.FlatAppearance.BorderSize = 0
        Me.Button100.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button100.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button100.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button100.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button100.ForeColor = System.Drawing.Color.Black
        Me.Button100.ImageIndex = 0
        Me.Button100.ImageList = Me.ImageList1
        Me.Button100.Location = New System.Drawing.Point(203, 82)
        Me.Button100.Margin = New System.Windows.Forms.Padding(0)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(31, 31)
        Me.Button100.TabIndex = 254
        Me.Button100.Tag = "0"
        Me.Button100.Text = "5"
        Me.Button100.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button100.UseVisualStyleBackColor = False
        '
        'Button110
        '
        Me.Button110.BackColor = System.Drawing.Color.Gainsboro
        Me.Button110.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button110.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button110.FlatAppearance.BorderSize = 0
        Me.Button110.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button110.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button110.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button110.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button110.ForeColor = System.Drawing.Color.Black
        Me.Button110.ImageIndex = 0
        Me.Button110.ImageList = Me.ImageList1
        Me.Button110.Location = New System.Drawing.Point(229, 82)
        Me.Button110.Margin = New System.Windows.Forms.Padding(0)
        Me.Button110.Name = "Button110"
        Me.Button110.Size = New System.Drawing.Size(31, 31)
        Me.Button110.TabIndex = 253
        Me.Button110.Tag = "0"
        Me.Button110.Text = "5"
        Me.Button110.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button110.UseVisualStyleBackColor = False
        '
        'Button120
        '
        Me.Button120.BackColor = System.Drawing.Color.Gainsboro
        Me.Button120.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button120.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button120.FlatAppearance.BorderSize = 0
        Me.Button120.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button120.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button120.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button120.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button120.ForeColor = System.Drawing.Color.Black
        Me.Button120.ImageIndex = 0
        Me.Button120.ImageList = Me.ImageList1
        Me.Button120.Location = New System.Drawing.Point(255, 82)
        Me.Button120.Margin = New System.Windows.Forms.Padding(0)
        Me.Button120.Name = "Button120"
        Me.Button120.Size = New System.Drawing.Size(31, 31)
        Me.Button120.TabIndex = 252
        Me.Button120.Tag = "0"
        Me.Button120.Text = "5"
        Me.Button120.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button120.UseVisualStyleBackColor = False
        '
        'Button130
        '
        Me.Button130.BackColor = System.Drawing.Color.Gainsboro
        Me.Button130.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button130.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button130.FlatAppearance.BorderSize = 0
        Me.Button130.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button130.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button130.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button130.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button130.ForeColor = System.Drawing.Color.Black
        Me.Button130.ImageIndex = 0
        Me.Button130.ImageList = Me.ImageList1
        Me.Button130.Location = New System.Drawing.Point(281, 82)
        Me.Button130.Margin = New System.Windows.Forms.Padding(0)
        Me.Button130.Name = "Button130"
        Me.Button130.Size = New System.Drawing.Size(31, 31)
        Me.Button130.TabIndex = 251
        Me.Button130.Tag = "0"
        Me.Button130.Text = "5"
        Me.Button130.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button130.UseVisualStyleBackColor = False
        '
        'Button140
        '
        Me.Button140.BackColor = System.Drawing.Color.Gainsboro
        Me.Button140.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button140.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button140.FlatAppearance.BorderSize = 0
        Me.Button140.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button140.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button140.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button140.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button140.ForeColor = System.Drawing.Color.Black
        Me.Button140.ImageIndex = 0
        Me.Button140.ImageList = Me.ImageList1
        Me.Button140.Location = New System.Drawing.Point(307, 82)
        Me.Button140.Margin = New System.Windows.Forms.Padding(0)
        Me.Button140.Name = "Button140"
        Me.Button140.Size = New System.Drawing.Size(31, 31)
        Me.Button140.TabIndex = 250
        Me.Button140.Tag = "0"
        Me.Button140.Text = "5"
        Me.Button140.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button140.UseVisualStyleBackColor = False
        '
        'Button006
        '
        Me.Button006.BackColor = System.Drawing.Color.Gainsboro
        Me.Button006.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button006.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button006.FlatAppearance.BorderSize = 0
        Me.Button006.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button006.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button006.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button006.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button006.ForeColor = System.Drawing.Color.Black
        Me.Button006.ImageIndex = 0
        Me.Button006.ImageList = Me.ImageList1
        Me.Button006.Location = New System.Drawing.Point(174, 219)
        Me.Button006.Margin = New System.Windows.Forms.Padding(0)
        Me.Button006.Name = "Button006"
        Me.Button006.Size = New System.Drawing.Size(31, 31)
        Me.Button006.TabIndex = 249
        Me.Button006.Tag = "0"
        Me.Button006.Text = "7"
        Me.Button006.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button006.UseVisualStyleBackColor = False
        '
        'Button016
        '
        Me.Button016.BackColor = System.Drawing.Color.Gainsboro
        Me.Button016.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button016.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button016.FlatAppearance.BorderSize = 0
        Me.Button016.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button016.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button016.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button016.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button016.ForeColor = System.Drawing.Color.Black
        Me.Button016.ImageIndex = 0
        Me.Button016.ImageList = Me.ImageList1
        Me.Button016.Location = New System.Drawing.Point(200, 219)
        Me.Button016.Margin = New System.Windows.Forms.Padding(0)
        Me.Button016.Name = "Button016"
        Me.Button016.Size = New System.Drawing.Size(31, 31)
        Me.Button016.TabIndex = 248
        Me.Button016.Tag = "0"
        Me.Button016.Text = "7"
        Me.Button016.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button016.UseVisualStyleBackColor = False
        '
        'Button026
        '
        Me.Button026.BackColor = System.Drawing.Color.Gainsboro
        Me.Button026.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button026.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button026.FlatAppearance.BorderSize = 0
        Me.Button026.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button026.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button026.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button026.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button026.ForeColor = System.Drawing.Color.Black
        Me.Button026.ImageIndex = 0
        Me.Button026.ImageList = Me.ImageList1
        Me.Button026.Location = New System.Drawing.Point(226, 219)
        Me.Button026.Margin = New System.Windows.Forms.Padding(0)
        Me.Button026.Name = "Button026"
        Me.Button026.Size = New System.Drawing.Size(31, 31)
        Me.Button026.TabIndex = 247
        Me.Button026.Tag = "0"
        Me.Button026.Text = "7"
        Me.Button026.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button026.UseVisualStyleBackColor = False
        '
        'Button036
        '
        Me.Button036.BackColor = System.Drawing.Color.Gainsboro
        Me.Button036.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button036.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button036.FlatAppearance.BorderSize = 0
        Me.Button036.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button036.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button036.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button036.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button036.ForeColor = System.Drawing.Color.Black
        Me.Button036.ImageIndex = 0
        Me.Button036.ImageList = Me.ImageList1
        Me.Button036.Location = New System.Drawing.Point(252, 219)
        Me.Button036.Margin = New System.Windows.Forms.Padding(0)
        Me.Button036.Name = "Button036"
        Me.Button036.Size = New System.Drawing.Size(31, 31)
        Me.Button036.TabIndex = 246
        Me.Button036.Tag = "0"
        Me.Button036.Text = "7"
        Me.Button036.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button036.UseVisualStyleBackColor = False
        '
        'Button046
        '
        Me.Button046.BackColor = System.Drawing.Color.Gainsboro
        Me.Button046.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button046.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button046.FlatAppearance.BorderSize = 0
        Me.Button046.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button046.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button046.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button046.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button046.ForeColor = System.Drawing.Color.Black
        Me.Button046.ImageIndex = 0
        Me.Button046.ImageList = Me.ImageList1
        Me.Button046.Location = New System.Drawing.Point(278, 219)
        Me.Button046.Margin = New System.Windows.Forms.Padding(0)
        Me.Button046.Name = "Button046"
        Me.Button046.Size = New System.Drawing.Size(31, 31)
        Me.Button046.TabIndex = 245
        Me.Button046.Tag = "0"
        Me.Button046.Text = "7"
        Me.Button046.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button046.UseVisualStyleBackColor = False
        '
        'Button056
        '
        Me.Button056.BackColor = System.Drawing.Color.Gainsboro
        Me.Button056.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button056.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button056.FlatAppearance.BorderSize = 0
        Me.Button056.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button056.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button056.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button056.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button056.ForeColor = System.Drawing.Color.Black
        Me.Button056.ImageIndex = 0
        Me.Button056.ImageList = Me.ImageList1
        Me.Button056.Location = New System.Drawing.Point(304, 219)
        Me.Button056.Margin = New System.Windows.Forms.Padding(0)
        Me.Button056.Name = "Button056"
        Me.Button056.Size = New System.Drawing.Size(31, 31)
        Me.Button056.TabIndex = 244
        Me.Button056.Tag = "0"
        Me.Button056.Text = "7"
        Me.Button056.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button056.UseVisualStyleBackColor = False
        '
        'Button066
        '
        Me.Button066.BackColor = System.Drawing.Color.Gainsboro
        Me.Button066.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button066.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button066.FlatAppearance.BorderSize = 0
        Me.Button066.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button066.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button066.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button066.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button066.ForeColor = System.Drawing.Color.Black
        Me.Button066.ImageIndex = 0
        Me.Button066.ImageList = Me.ImageList1
        Me.Button066.Location = New System.Drawing.Point(330, 219)
        Me.Button066.Margin = New System.Windows.Forms.Padding(0)
        Me.Button066.Name = "Button066"
        Me.Button066.Size = New System.Drawing.Size(31, 31)
        Me.Button066.TabIndex = 243
        Me.Button066.Tag = "0"
        Me.Button066.Text = "7"
        Me.Button066.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button066.UseVisualStyleBackColor = False
        '
        'Button005
        '
        Me.Button005.BackColor = System.Drawing.Color.Gainsboro
        Me.Button005.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button005.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button005.FlatAppearance.BorderSize = 0
        Me.Button005.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button005.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button005.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button005.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button005.ForeColor = System.Drawing.Color.Black
        Me.Button005.ImageIndex = 0
        Me.Button005.ImageList = Me.ImageList1
        Me.Button005.Location = New System.Drawing.Point(174, 193)
        Me.Button005.Margin = New System.Windows.Forms.Padding(0)
        Me.Button005.Name = "Button005"
        Me.Button005.Size = New System.Drawing.Size(31, 31)
        Me.Button005.TabIndex = 242
        Me.Button005.Tag = "0"
        Me.Button005.Text = "7"
        Me.Button005.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button005.UseVisualStyleBackColor = False
        '
        'Button015
        '
        Me.Button015.BackColor = System.Drawing.Color.Gainsboro
        Me.Button015.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button015.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button015.FlatAppearance.BorderSize = 0
        Me.Button015.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button015.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button015.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button015.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button015.ForeColor = System.Drawing.Color.Black
        Me.Button015.ImageIndex = 0
        Me.Button015.ImageList = Me.ImageList1
        Me.Button015.Location = New System.Drawing.Point(200, 193)
        Me.Button015.Margin = New System.Windows.Forms.Padding(0)
        Me.Button015.Name = "Button015"
        Me.Button015.Size = New System.Drawing.Size(31, 31)
        Me.Button015.TabIndex = 241
        Me.Button015.Tag = "0"
        Me.Button015.Text = "7"
        Me.Button015.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button015.UseVisualStyleBackColor = False
        '
        'Button025
        '
        Me.Button025.BackColor = System.Drawing.Color.Gainsboro
        Me.Button025.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button025.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button025.FlatAppearance.BorderSize = 0
        Me.Button025.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button025.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button025.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button025.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button025.ForeColor = System.Drawing.Color.Black
        Me.Button025.ImageIndex = 0
        Me.Button025.ImageList = Me.ImageList1
        Me.Button025.Location = New System.Drawing.Point(226, 193)
        Me.Button025.Margin = New System.Windows.Forms.Padding(0)
        Me.Button025.Name = "Button025"
        Me.Button025.Size = New System.Drawing.Size(31, 31)
        Me.Button025.TabIndex = 240
        Me.Button025.Tag = "0"
        Me.Button025.Text = "7"
        Me.Button025.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button025.UseVisualStyleBackColor = False
        '
        'Button035
        '
        Me.Button035.BackColor = System.Drawing.Color.Gainsboro
        Me.Button035.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button035.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button035.FlatAppearance.BorderSize = 0
        Me.Button035.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button035.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button035.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button035.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button035.ForeColor = System.Drawing.Color.Black
        Me.Button035.ImageIndex = 0
        Me.Button035.ImageList = Me.ImageList1
        Me.Button035.Location = New System.Drawing.Point(252, 193)
        Me.Button035.Margin = New System.Windows.Forms.Padding(0)
        Me.Button035.Name = "Button035"
        Me.Button035.Size = New System.Drawing.Size(31, 31)
        Me.Button035.TabIndex = 239
        Me.Button035.Tag = "0"
        Me.Button035.Text = "7"
        Me.Button035.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button035.UseVisualStyleBackColor = False
        '
        'Button045
        '
        Me.Button045.BackColor = System.Drawing.Color.Gainsboro
        Me.Button045.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button045.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button045.FlatAppearance.BorderSize = 0
        Me.Button045.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button045.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button045.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button045.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button045.ForeColor = System.Drawing.Color.Black
        Me.Button045.ImageIndex = 0
        Me.Button045.ImageList = Me.ImageList1
        Me.Button045.Location = New System.Drawing.Point(278, 193)
        Me.Button045.Margin = New System.Windows.Forms.Padding(0)
        Me.Button045.Name = "Button045"
        Me.Button045.Size = New System.Drawing.Size(31, 31)
        Me.Button045.TabIndex = 238
        Me.Button045.Tag = "0"
        Me.Button045.Text = "7"
        Me.Button045.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button045.UseVisualStyleBackColor = False
        '
        'Button055
        '
        Me.Button055.BackColor = System.Drawing.Color.Gainsboro
        Me.Button055.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button055.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button055.FlatAppearance.BorderSize = 0
        Me.Button055.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button055.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button055.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button055.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button055.ForeColor = System.Drawing.Color.Black
        Me.Button055.ImageIndex = 0
        Me.Button055.ImageList = Me.ImageList1
        Me.Button055.Location = New System.Drawing.Point(304, 193)
        Me.Button055.Margin = New System.Windows.Forms.Padding(0)
        Me.Button055.Name = "Button055"
        Me.Button055.Size = New System.Drawing.Size(31, 31)
        Me.Button055.TabIndex = 237
        Me.Button055.Tag = "0"
        Me.Button055.Text = "7"
        Me.Button055.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button055.UseVisualStyleBackColor = False
        '
        'Button065
        '
        Me.Button065.BackColor = System.Drawing.Color.Gainsboro
        Me.Button065.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button065.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button065.FlatAppearance.BorderSize = 0
        Me.Button065.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button065.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button065.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button065.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button065.ForeColor = System.Drawing.Color.Black
        Me.Button065.ImageIndex = 0
        Me.Button065.ImageList = Me.ImageList1
        Me.Button065.Location = New System.Drawing.Point(330, 193)
        Me.Button065.Margin = New System.Windows.Forms.Padding(0)
        Me.Button065.Name = "Button065"
        Me.Button065.Size = New System.Drawing.Size(31, 31)
        Me.Button065.TabIndex = 236
        Me.Button065.Tag = "0"
        Me.Button065.Text = "7"
        Me.Button065.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button065.UseVisualStyleBackColor = False
        '
        'Button004
        '
        Me.Button004.BackColor = System.Drawing.Color.Gainsboro
        Me.Button004.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button004.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button004.FlatAppearance.BorderSize = 0
        Me.Button004.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button004.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button004.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button004.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button004.ForeColor = System.Drawing.Color.Black
        Me.Button004.ImageIndex = 0
        Me.Button004.ImageList = Me.ImageList1
        Me.Button004.Location = New System.Drawing.Point(174, 166)
        Me.Button004.Margin = New System.Windows.Forms.Padding(0)
        Me.Button004.Name = "Button004"
        Me.Button004.Size = New System.Drawing.Size(31, 31)
        Me.Button004.TabIndex = 235
        Me.Button004.Tag = "0"
        Me.Button004.Text = "7"
        Me.Button004.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button004.UseVisualStyleBackColor = False
        '
        'Button014
        '
        Me.Button014.BackColor = System.Drawing.Color.Gainsboro
        Me.Button014.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button014.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button014.FlatAppearance.BorderSize = 0
        Me.Button014.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button014.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button014.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button014.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button014.ForeColor = System.Drawing.Color.Black
        Me.Button014.ImageIndex = 0
        Me.Button014.ImageList = Me.ImageList1
        Me.Button014.Location = New System.Drawing.Point(200, 166)
        Me.Button014.Margin = New System.Windows.Forms.Padding(0)
        Me.Button014.Name = "Button014"
        Me.Button014.Size = New System.Drawing.Size(31, 31)
        Me.Button014.TabIndex = 234
        Me.Button014.Tag = "0"
        Me.Button014.Text = "7"
        Me.Button014.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button014.UseVisualStyleBackColor = False
        '
        'Button024
        '
        Me.Button024.BackColor = System.Drawing.Color.Gainsboro
        Me.Button024.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button024.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button024.FlatAppearance.BorderSize = 0
        Me.Button024.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button024.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button024.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button024.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button024.ForeColor = System.Drawing.Color.Black
        Me.Button024.ImageIndex = 0
        Me.Button024.ImageList = Me.ImageList1
        Me.Button024.Location = New System.Drawing.Point(226, 166)
        Me.Button024.Margin = New System.Windows.Forms.Padding(0)
        Me.Button024.Name = "Button024"
        Me.Button024.Size = New System.Drawing.Size(31, 31)
        Me.Button024.TabIndex = 233
        Me.Button024.Tag = "0"
        Me.Button024.Text = "7"
        Me.Button024.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button024.UseVisualStyleBackColor = False
        '
        'Button034
        '
        Me.Button034.BackColor = System.Drawing.Color.Gainsboro
        Me.Button034.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button034.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button034.FlatAppearance.BorderSize = 0
        Me.Button034.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button034.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button034.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button034.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button034.ForeColor = System.Drawing.Color.Black
        Me.Button034.ImageIndex = 0
        Me.Button034.ImageList = Me.ImageList1
        Me.Button034.Location = New System.Drawing.Point(252, 166)
        Me.Button034.Margin = New System.Windows.Forms.Padding(0)
        Me.Button034.Name = "Button034"
        Me.Button034.Size = New System.Drawing.Size(31, 31)
        Me.Button034.TabIndex = 232
        Me.Button034.Tag = "0"
        Me.Button034.Text = "7"
        Me.Button034.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button034.UseVisualStyleBackColor = False
        '
        'Button044
        '
        Me.Button044.BackColor = System.Drawing.Color.Gainsboro
        Me.Button044.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button044.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button044.FlatAppearance.BorderSize = 0
        Me.Button044.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button044.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button044.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button044.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button044.ForeColor = System.Drawing.Color.Black
        Me.Button044.ImageIndex = 0
        Me.Button044.ImageList = Me.ImageList1
        Me.Button044.Location = New System.Drawing.Point(278, 166)
        Me.Button044.Margin = New System.Windows.Forms.Padding(0)
        Me.Button044.Name = "Button044"
        Me.Button044.Size = New System.Drawing.Size(31, 31)
        Me.Button044.TabIndex = 231
        Me.Button044.Tag = "0"
        Me.Button044.Text = "7"
        Me.Button044.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button044.UseVisualStyleBackColor = False
        '
        'Button054
        '
        Me.Button054.BackColor = System.Drawing.Color.Gainsboro
        Me.Button054.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button054.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button054.FlatAppearance.BorderSize = 0
        Me.Button054.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button054.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button054.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button054.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button054.ForeColor = System.Drawing.Color.Black
        Me.Button054.ImageIndex = 0
        Me.Button054.ImageList = Me.ImageList1
        Me.Button054.Location = New System.Drawing.Point(304, 166)
        Me.Button054.Margin = New System.Windows.Forms.Padding(0)
        Me.Button054.Name = "Button054"
        Me.Button054.Size = New System.Drawing.Size(31, 31)
        Me.Button054.TabIndex = 230
        Me.Button054.Tag = "0"
        Me.Button054.Text = "7"
        Me.Button054.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button054.UseVisualStyleBackColor = False
        '
        'Button064
        '
        Me.Button064.BackColor = System.Drawing.Color.Gainsboro
        Me.Button064.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button064.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button064.FlatAppearance.BorderSize = 0
        Me.Button064.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button064.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button064.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button064.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button064.ForeColor = System.Drawing.Color.Black
        Me.Button064.ImageIndex = 0
        Me.Button064.ImageList = Me.ImageList1
        Me.Button064.Location = New System.Drawing.Point(330, 166)
        Me.Button064.Margin = New System.Windows.Forms.Padding(0)
        Me.Button064.Name = "Button064"
        Me.Button064.Size = New System.Drawing.Size(31, 31)
        Me.Button064.TabIndex = 229
        Me.Button064.Tag = "0"
        Me.Button064.Text = "7"
        Me.Button064.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button064.UseVisualStyleBackColor = False
        '
        'Button003
        '
        Me.Button003.BackColor = System.Drawing.Color.Gainsboro
        Me.Button003.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button003.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button003.FlatAppearance.BorderSize = 0
        Me.Button003.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button003.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button003.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button003.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button003.ForeColor = System.Drawing.Color.Black
        Me.Button003.ImageIndex = 0
        Me.Button003.ImageList = Me.ImageList1
        Me.Button003.Location = New System.Drawing.Point(174, 139)
        Me.Button003.Margin = New System.Windows.Forms.Padding(0)
        Me.Button003.Name = "Button003"
        Me.Button003.Size = New System.Drawing.Size(31, 31)
        Me.Button003.TabIndex = 228
        Me.Button003.Tag = "0"
        Me.Button003.Text = "7"
        Me.Button003.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button003.UseVisualStyleBackColor = False
        '
        'Button013
        '
        Me.Button013.BackColor = System.Drawing.Color.Gainsboro
        Me.Button013.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button013.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button013.FlatAppearance.BorderSize = 0
        Me.Button013.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button013.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button013.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button013.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button013.ForeColor = System.Drawing.Color.Black
        Me.Button013.ImageIndex = 0
        Me.Button013.ImageList = Me.ImageList1
        Me.Button013.Location = New System.Drawing.Point(200, 139)
        Me.Button013.Margin = New System.Windows.Forms.Padding(0)
        Me.Button013.Name = "Button013"
        Me.Button013.Size = New System.Drawing.Size(31, 31)
        Me.Button013.TabIndex = 227
        Me.Button013.Tag = "0"
        Me.Button013.Text = "7"
        Me.Button013.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button013.UseVisualStyleBackColor = False
        '
        'Button023
        '
        Me.Button023.BackColor = System.Drawing.Color.Gainsboro
        Me.Button023.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button023.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button023.FlatAppearance.BorderSize = 0
        Me.Button023.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button023.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button023.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button023.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button023.ForeColor = System.Drawing.Color.Black
        Me.Button023.ImageIndex = 0
        Me.Button023.ImageList = Me.ImageList1
        Me.Button023.Location = New System.Drawing.Point(226, 139)
        Me.Button023.Margin = New System.Windows.Forms.Padding(0)
        Me.Button023.Name = "Button023"
        Me.Button023.Size = New System.Drawing.Size(31, 31)
        Me.Button023.TabIndex = 226
        Me.Button023.Tag = "0"
        Me.Button023.Text = "7"
        Me.Button023.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button023.UseVisualStyleBackColor = False
        '
        'Button033
        '
        Me.Button033.BackColor = System.Drawing.Color.Gainsboro
        Me.Button033.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button033.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button033.FlatAppearance.BorderSize = 0
        Me.Button033.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button033.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button033.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button033.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button033.ForeColor = System.Drawing.Color.Black
        Me.Button033.ImageIndex = 0
        Me.Button033.ImageList = Me.ImageList1
        Me.Button033.Location = New System.Drawing.Point(252, 139)
        Me.Button033.Margin = New System.Windows.Forms.Padding(0)
        Me.Button033.Name = "Button033"
        Me.Button033.Size = New System.Drawing.Size(31, 31)
        Me.Button033.TabIndex = 225
        Me.Button033.Tag = "0"
        Me.Button033.Text = "7"
        Me.Button033.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button033.UseVisualStyleBackColor = False
        '
        'Button043
        '
        Me.Button043.BackColor = System.Drawing.Color.Gainsboro
        Me.Button043.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button043.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button043.FlatAppearance.BorderSize = 0
        Me.Button043.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button043.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button043.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button043.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button043.ForeColor = System.Drawing.Color.Black
        Me.Button043.ImageIndex = 0
        Me.Button043.ImageList = Me.ImageList1
        Me.Button043.Location = New System.Drawing.Point(278, 139)
        Me.Button043.Margin = New System.Windows.Forms.Padding(0)
        Me.Button043.Name = "Button043"
        Me.Button043.Size = New System.Drawing.Size(31, 31)
        Me.Button043.TabIndex = 224
        Me.Button043.Tag = "0"
        Me.Button043.Text = "7"
        Me.Button043.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button043.UseVisualStyleBackColor = False
        '
        'Button053
        '
        Me.Button053.BackColor = System.Drawing.Color.Gainsboro
        Me.Button053.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button053.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button053.FlatAppearance.BorderSize = 0
        Me.Button053.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button053.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button053.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button053.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button053.ForeColor = System.Drawing.Color.Black
        Me.Button053.ImageIndex = 0
        Me.Button053.ImageList = Me.ImageList1
        Me.Button053.Location = New System.Drawing.Point(304, 139)
        Me.Button053.Margin = New System.Windows.Forms.Padding(0)
        Me.Button053.Name = "Button053"
        Me.Button053.Size = New System.Drawing.Size(31, 31)
        Me.Button053.TabIndex = 223
        Me.Button053.Tag = "0"
        Me.Button053.Text = "7"
        Me.Button053.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button053.UseVisualStyleBackColor = False
        '
        'Button063
        '
        Me.Button063.BackColor = System.Drawing.Color.Gainsboro
        Me.Button063.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button063.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button063.FlatAppearance.BorderSize = 0
        Me.Button063.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button063.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button063.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button063.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button063.ForeColor = System.Drawing.Color.Black
        Me.Button063.ImageIndex = 0
        Me.Button063.ImageList = Me.ImageList1
        Me.Button063.Location = New System.Drawing.Point(330, 139)
        Me.Button063.Margin = New System.Windows.Forms.Padding(0)
        Me.Button063.Name = "Button063"
        Me.Button063.Size = New System.Drawing.Size(31, 31)
        Me.Button063.TabIndex = 222
        Me.Button063.Tag = "0"
        Me.Button063.Text = "7"
        Me.Button063.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button063.UseVisualStyleBackColor = False
        '
        'Button002
        '
        Me.Button002.BackColor = System.Drawing.Color.Gainsboro
        Me.Button002.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button002.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button002.FlatAppearance.BorderSize = 0
        Me.Button002.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button002.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button002.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button002.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button002.ForeColor = System.Drawing.Color.Black
        Me.Button002.ImageIndex = 0
        Me.Button002.ImageList = Me.ImageList1
        Me.Button002.Location = New System.Drawing.Point(174, 112)
        Me.Button002.Margin = New System.Windows.Forms.Padding(0)
        Me.Button002.Name = "Button002"
        Me.Button002.Size = New System.Drawing.Size(31, 31)
        Me.Button002.TabIndex = 221
        Me.Button002.Tag = "0"
        Me.Button002.Text = "7"
        Me.Button002.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button002.UseVisualStyleBackColor = False
        '
        'Button012
        '
        Me.Button012.BackColor = System.Drawing.Color.Gainsboro
        Me.Button012.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button012.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button012.FlatAppearance.BorderSize = 0
        Me.Button012.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button012.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button012.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button012.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button012.ForeColor = System.Drawing.Color.Black
        Me.Button012.ImageIndex = 0
        Me.Button012.ImageList = Me.ImageList1
        Me.Button012.Location = New System.Drawing.Point(200, 112)
        Me.Button012.Margin = New System.Windows.Forms.Padding(0)
        Me.Button012.Name = "Button012"
        Me.Button012.Size = New System.Drawing.Size(31, 31)
        Me.Button012.TabIndex = 220
        Me.Button012.Tag = "0"
        Me.Button012.Text = "7"
        Me.Button012.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button012.UseVisualStyleBackColor = False
        '
        'Button022
        '
        Me.Button022.BackColor = System.Drawing.Color.Gainsboro
        Me.Button022.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button022.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button022.FlatAppearance.BorderSize = 0
        Me.Button022.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button022.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button022.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button022.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button022.ForeColor = System.Drawing.Color.Black
        Me.Button022.ImageIndex = 0
        Me.Button022.ImageList = Me.ImageList1
        Me.Button022.Location = New System.Drawing.Point(226, 112)
        Me.Button022.Margin = New System.Windows.Forms.Padding(0)
        Me.Button022.Name = "Button022"
        Me.Button022.Size = New System.Drawing.Size(31, 31)
        Me.Button022.TabIndex = 219
        Me.Button022.Tag = "0"
        Me.Button022.Text = "7"
        Me.Button022.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button022.UseVisualStyleBackColor = False
        '
        'Button032
        '
        Me.Button032.BackColor = System.Drawing.Color.Gainsboro
        Me.Button032.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button032.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button032.FlatAppearance.BorderSize = 0
        Me.Button032.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button032.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button032.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button032.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button032.ForeColor = System.Drawing.Color.Black
        Me.Button032.ImageIndex = 0
        Me.Button032.ImageList = Me.ImageList1
        Me.Button032.Location = New System.Drawing.Point(252, 112)
        Me.Button032.Margin = New System.Windows.Forms.Padding(0)
        Me.Button032.Name = "Button032"
        Me.Button032.Size = New System.Drawing.Size(31, 31)
        Me.Button032.TabIndex = 218
        Me.Button032.Tag = "0"
        Me.Button032.Text = "7"
        Me.Button032.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button032.UseVisualStyleBackColor = False
        '
        'Button042
        '
        Me.Button042.BackColor = System.Drawing.Color.Gainsboro
        Me.Button042.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button042.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button042.FlatAppearance.BorderSize = 0
        Me.Button042.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button042.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button042.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button042.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button042.ForeColor = System.Drawing.Color.Black
        Me.Button042.ImageIndex = 0
        Me.Button042.ImageList = Me.ImageList1
        Me.Button042.Location = New System.Drawing.Point(278, 112)
        Me.Button042.Margin = New System.Windows.Forms.Padding(0)
        Me.Button042.Name = "Button042"
        Me.Button042.Size = New System.Drawing.Size(31, 31)
        Me.Button042.TabIndex = 217
        Me.Button042.Tag = "0"
        Me.Button042.Text = "7"
        Me.Button042.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button042.UseVisualStyleBackColor = False
        '
        'Button052
        '
        Me.Button052.BackColor = System.Drawing.Color.Gainsboro
        Me.Button052.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button052.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button052.FlatAppearance.BorderSize = 0
        Me.Button052.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button052.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button052.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button052.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button052.ForeColor = System.Drawing.Color.Black
        Me.Button052.ImageIndex = 0
        Me.Button052.ImageList = Me.ImageList1
        Me.Button052.Location = New System.Drawing.Point(304, 112)
        Me.Button052.Margin = New System.Windows.Forms.Padding(0)
        Me.Button052.Name = "Button052"
        Me.Button052.Size = New System.Drawing.Size(31, 31)
        Me.Button052.TabIndex = 216
        Me.Button052.Tag = "0"
        Me.Button052.Text = "7"
        Me.Button052.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button052.UseVisualStyleBackColor = False
        '
        'Button062
        '
        Me.Button062.BackColor = System.Drawing.Color.Gainsboro
        Me.Button062.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button062.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button062.FlatAppearance.BorderSize = 0
        Me.Button062.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button062.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button062.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button062.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button062.ForeColor = System.Drawing.Color.Black
        Me.Button062.ImageIndex = 0
        Me.Button062.ImageList = Me.ImageList1
        Me.Button062.Location = New System.Drawing.Point(330, 112)
        Me.Button062.Margin = New System.Windows.Forms.Padding(0)
        Me.Button062.Name = "Button062"
        Me.Button062.Size = New System.Drawing.Size(31, 31)
        Me.Button062.TabIndex = 215
        Me.Button062.Tag = "0"
        Me.Button062.Text = "7"
        Me.Button062.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button062.UseVisualStyleBackColor = False
        '
        'Button001
        '
        Me.Button001.BackColor = System.Drawing.Color.Gainsboro
        Me.Button001.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button001.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button001.FlatAppearance.BorderSize = 0
        Me.Button001.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button001.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button001.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button001.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button001.ForeColor = System.Drawing.Color.Black
        Me.Button001.ImageIndex = 0
        Me.Button001.ImageList = Me.ImageList1
        Me.Button001.Location = New System.Drawing.Point(174, 85)
        Me.Button001.Margin = New System.Windows.Forms.Padding(0)
        Me.Button001.Name = "Button001"
        Me.Button001.Size = New System.Drawing.Size(31, 31)
        Me.Button001.TabIndex = 214
        Me.Button001.Tag = "0"
        Me.Button001.Text = "7"
        Me.Button001.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button001.UseVisualStyleBackColor = False
        '
        'Button011
        '
        Me.Button011.BackColor = System.Drawing.Color.Gainsboro
        Me.Button011.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button011.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button011.FlatAppearance.BorderSize = 0
        Me.Button011.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button011.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button011.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button011.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button011.ForeColor = System.Drawing.Color.Black
        Me.Button011.ImageIndex = 0
        Me.Button011.ImageList = Me.ImageList1
        Me.Button011.Location = New System.Drawing.Point(200, 85)
        Me.Button011.Margin = New System.Windows.Forms.Padding(0)
        Me.Button011.Name = "Button011"
        Me.Button011.Size = New System.Drawing.Size(31, 31)
        Me.Button011.TabIndex = 213
        Me.Button011.Tag = "0"
        Me.Button011.Text = "7"
        Me.Button011.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button011.UseVisualStyleBackColor = False
        '
        'Button021
        '
        Me.Button021.BackColor = System.Drawing.Color.Gainsboro
        Me.Button021.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button021.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button021.FlatAppearance.BorderSize = 0
        Me.Button021.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button021.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button021.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button021.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button021.ForeColor = System.Drawing.Color.Black
        Me.Button021.ImageIndex = 0
        Me.Button021.ImageList = Me.ImageList1
        Me.Button021.Location = New System.Drawing.Point(226, 85)
        Me.Button021.Margin = New System.Windows.Forms.Padding(0)
        Me.Button021.Name = "Button021"
        Me.Button021.Size = New System.Drawing.Size(31, 31)
        Me.Button021.TabIndex = 212
        Me.Button021.Tag = "0"
        Me.Button021.Text = "7"
        Me.Button021.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button021.UseVisualStyleBackColor = False
        '
        'Button031
        '
        Me.Button031.BackColor = System.Drawing.Color.Gainsboro
        Me.Button031.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button031.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button031.FlatAppearance.BorderSize = 0
        Me.Button031.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button031.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button031.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button031.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button031.ForeColor = System.Drawing.Color.Black
        Me.Button031.ImageIndex = 0
        Me.Button031.ImageList = Me.ImageList1
        Me.Button031.Location = New System.Drawing.Point(252, 85)
        Me.Button031.Margin = New System.Windows.Forms.Padding(0)
        Me.Button031.Name = "Button031"
        Me.Button031.Size = New System.Drawing.Size(31, 31)
        Me.Button031.TabIndex = 211
        Me.Button031.Tag = "0"
        Me.Button031.Text = "7"
        Me.Button031.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button031.UseVisualStyleBackColor = False
        '
        'Button041
        '
        Me.Button041.BackColor = System.Drawing.Color.Gainsboro
        Me.Button041.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button041.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button041.FlatAppearance.BorderSize = 0
        Me.Button041.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button041.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button041.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button041.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button041.ForeColor = System.Drawing.Color.Black
        Me.Button041.ImageIndex = 0
        Me.Button041.ImageList = Me.ImageList1
        Me.Button041.Location = New System.Drawing.Point(278, 85)
        Me.Button041.Margin = New System.Windows.Forms.Padding(0)
        Me.Button041.Name = "Button041"
        Me.Button041.Size = New System.Drawing.Size(31, 31)
        Me.Button041.TabIndex = 210
        Me.Button041.Tag = "0"
        Me.Button041.Text = "7"
        Me.Button041.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button041.UseVisualStyleBackColor = False
        '
        'Button051
        '
        Me.Button051.BackColor = System.Drawing.Color.Gainsboro
        Me.Button051.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button051.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button051.FlatAppearance.BorderSize = 0
        Me.Button051.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button051.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button051.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button051.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button051.ForeColor = System.Drawing.Color.Black
        Me.Button051.ImageIndex = 0
        Me.Button051.ImageList = Me.ImageList1
        Me.Button051.Location = New System.Drawing.Point(304, 85)
        Me.Button051.Margin = New System.Windows.Forms.Padding(0)
        Me.Button051.Name = "Button051"
        Me.Button051.Size = New System.Drawing.Size(31, 31)
        Me.Button051.TabIndex = 209
        Me.Button051.Tag = "0"
        Me.Button051.Text = "7"
        Me.Button051.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button051.UseVisualStyleBackColor = False
        '
        'Button061
        '
        Me.Button061.BackColor = System.Drawing.Color.Gainsboro
        Me.Button061.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button061.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button061.FlatAppearance.BorderSize = 0
        Me.Button061.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button061.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button061.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button061.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button061.ForeColor = System.Drawing.Color.Black
        Me.Button061.ImageIndex = 0
        Me.Button061.ImageList = Me.ImageList1
        Me.Button061.Location = New System.Drawing.Point(330, 85)
        Me.Button061.Margin = New System.Windows.Forms.Padding(0)
        Me.Button061.Name = "Button061"
        Me.Button061.Size = New System.Drawing.Size(31, 31)
        Me.Button061.TabIndex = 208
        Me.Button061.Tag = "0"
        Me.Button061.Text = "7"
        Me.Button061.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button061.UseVisualStyleBackColor = False
        '
        'Button000
        '
        Me.Button000.BackColor = System.Drawing.Color.Gainsboro
        Me.Button000.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button000.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button000.FlatAppearance.BorderSize = 0
        Me.Button000.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button000.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button000.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button000.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button000.ForeColor = System.Drawing.Color.Black
        Me.Button000.ImageIndex = 0
        Me.Button000.ImageList = Me.ImageList1
        Me.Button000.Location = New System.Drawing.Point(174, 58)
        Me.Button000.Margin = New System.Windows.Forms.Padding(0)
        Me.Button000.Name = "Button000"
        Me.Button000.Size = New System.Drawing.Size(31, 31)
        Me.Button000.TabIndex = 207
        Me.Button000.Tag = "0"
        Me.Button000.Text = "7"
        Me.Button000.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button000.UseVisualStyleBackColor = False
        '
        'Button010
        '
        Me.Button010.BackColor = System.Drawing.Color.Gainsboro
        Me.Button010.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button010.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button010.FlatAppearance.BorderSize = 0
        Me.Button010.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button010.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button010.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button010.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button010.ForeColor = System.Drawing.Color.Black
        Me.Button010.ImageIndex = 0
        Me.Button010.ImageList = Me.ImageList1
        Me.Button010.Location = New System.Drawing.Point(200, 58)
        Me.Button010.Margin = New System.Windows.Forms.Padding(0)
        Me.Button010.Name = "Button010"
        Me.Button010.Size = New System.Drawing.Size(31, 31)
        Me.Button010.TabIndex = 206
        Me.Button010.Tag = "0"
        Me.Button010.Text = "7"
        Me.Button010.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button010.UseVisualStyleBackColor = False
        '
        'Button020
        '
        Me.Button020.BackColor = System.Drawing.Color.Gainsboro
        Me.Button020.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button020.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button020.FlatAppearance.BorderSize = 0
        Me.Button020.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button020.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button020.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button020.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button020.ForeColor = System.Drawing.Color.Black
        Me.Button020.ImageIndex = 0
        Me.Button020.ImageList = Me.ImageList1
        Me.Button020.Location = New System.Drawing.Point(226, 58)
        Me.Button020.Margin = New System.Windows.Forms.Padding(0)
        Me.Button020.Name = "Button020"
        Me.Button020.Size = New System.Drawing.Size(31, 31)
        Me.Button020.TabIndex = 205
        Me.Button020.Tag = "0"
        Me.Button020.Text = "7"
        Me.Button020.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button020.UseVisualStyleBackColor = False
        '
        'Button030
        '
        Me.Button030.BackColor = System.Drawing.Color.Gainsboro
        Me.Button030.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button030.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button030.FlatAppearance.BorderSize = 0
        Me.Button030.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button030.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button030.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button030.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button030.ForeColor = System.Drawing.Color.Black
        Me.Button030.ImageIndex = 0
        Me.Button030.ImageList = Me.ImageList1
        Me.Button030.Location = New System.Drawing.Point(252, 58)
        Me.Button030.Margin = New System.Windows.Forms.Padding(0)
        Me.Button030.Name = "Button030"
        Me.Button030.Size = New System.Drawing.Size(31, 31)
        Me.Button030.TabIndex = 204
        Me.Button030.Tag = "0"
        Me.Button030.Text = "7"
        Me.Button030.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button030.UseVisualStyleBackColor = False
        '
        'Button040
        '
        Me.Button040.BackColor = System.Drawing.Color.Gainsboro
        Me.Button040.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button040.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button040.FlatAppearance.BorderSize = 0
        Me.Button040.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button040.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button040.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button040.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button040.ForeColor = System.Drawing.Color.Black
        Me.Button040.ImageIndex = 0
        Me.Button040.ImageList = Me.ImageList1
        Me.Button040.Location = New System.Drawing.Point(278, 58)
        Me.Button040.Margin = New System.Windows.Forms.Padding(0)
        Me.Button040.Name = "Button040"
        Me.Button040.Size = New System.Drawing.Size(31, 31)
        Me.Button040.TabIndex = 203
        Me.Button040.Tag = "0"
        Me.Button040.Text = "7"
        Me.Button040.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button040.UseVisualStyleBackColor = False
        '
        'Button050
        '
        Me.Button050.BackColor = System.Drawing.Color.Gainsboro
        Me.Button050.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button050.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button050.FlatAppearance.BorderSize = 0
        Me.Button050.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button050.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button050.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button050.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button050.ForeColor = System.Drawing.Color.Black
        Me.Button050.ImageIndex = 0
        Me.Button050.ImageList = Me.ImageList1
        Me.Button050.Location = New System.Drawing.Point(304, 58)
        Me.Button050.Margin = New System.Windows.Forms.Padding(0)
        Me.Button050.Name = "Button050"
        Me.Button050.Size = New System.Drawing.Size(31, 31)
        Me.Button050.TabIndex = 202
        Me.Button050.Tag = "0"
        Me.Button050.Text = "7"
        Me.Button050.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button050.UseVisualStyleBackColor = False
        '
        'Button060
        '
        Me.Button060.BackColor = System.Drawing.Color.Gainsboro
        Me.Button060.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button060.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button060.FlatAppearance.BorderSize = 0
        Me.Button060.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button060.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button060.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button060.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button060.ForeColor = System.Drawing.Color.Black
        Me.Button060.ImageIndex = 0
        Me.Button060.ImageList = Me.ImageList1
        Me.Button060.Location = New System.Drawing.Point(330, 58)
        Me.Button060.Margin = New System.Windows.Forms.Padding(0)
        Me.Button060.Name = "Button060"
        Me.Button060.Size = New System.Drawing.Size(31, 31)
        Me.Button060.TabIndex = 201
        Me.Button060.Tag = "0"
        Me.Button060.Text = "7"
        Me.Button060.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button060.UseVisualStyleBackColor = False
        '
        'TimerTurn
        '
        Me.TimerTurn.Interval = 20
        '
        'ButtonSound
        '
        Me.ButtonSound.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSound.BackgroundImage = My.Resources.Resources.sndOn
        Me.ButtonSound.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonSound.Location = New System.Drawing.Point(407, 218)
        Me.ButtonSound.Name = "ButtonSound"
        Me.ButtonSound.Size = New System.Drawing.Size(33, 32)
        Me.ButtonSound.TabIndex = 289
        Me.ButtonSound.UseVisualStyleBackColor = False
        '
        'FrmGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.ClientSize = New System.Drawing.Size(448, 432)
        Me.Controls.Add(Me.ButtonSound)
        Me.Controls.Add(Me.Button400)
        Me.Controls.Add(Me.Button301)
        Me.Controls.Add(Me.Button311)
        Me.Controls.Add(Me.Button300)
        Me.Controls.Add(Me.Button310)
        Me.Controls.Add(Me.Button202)
        Me.Controls.Add(Me.Button212)
        Me.Controls.Add(Me.Button222)
        Me.Controls.Add(Me.Button201)
        Me.Controls.Add(Me.Button211)
        Me.Controls.Add(Me.Button221)
        Me.Controls.Add(Me.Button200)
        Me.Controls.Add(Me.Button210)
        Me.Controls.Add(Me.Button220)
        Me.Controls.Add(Me.Button104)
        Me.Controls.Add(Me.Button114)
        Me.Controls.Add(Me.Button124)
        Me.Controls.Add(Me.Button134)
        Me.Controls.Add(Me.Button144)
        Me.Controls.Add(Me.Button103)
        Me.Controls.Add(Me.Button113)
        Me.Controls.Add(Me.Button123)
        Me.Controls.Add(Me.Button133)
        Me.Controls.Add(Me.Button143)
        Me.Controls.Add(Me.Button102)
        Me.Controls.Add(Me.Button112)
        Me.Controls.Add(Me.Button122)
        Me.Controls.Add(Me.Button132)
        Me.Controls.Add(Me.Button142)
        Me.Controls.Add(Me.Button101)
        Me.Controls.Add(Me.Button111)
        Me.Controls.Add(Me.Button121)
        Me.Controls.Add(Me.Button131)
        Me.Controls.Add(Me.Button141)
        Me.Controls.Add(Me.Button100)
        Me.Controls.Add(Me.Button110)
        Me.Controls.Add(Me.Button120)
        Me.Controls.Add(Me.Button130)
        Me.Controls.Add(Me.Button140)
        Me.Controls.Add(Me.Button006)
        Me.Controls.Add(Me.Button016)
        Me.Controls.Add(Me.Button026)
        Me.Controls.Add(Me.Button036)
        Me.Controls.Add(Me.Button046)
        Me.Controls.Add(Me.Button056)
        Me.Controls.Add(Me.Button066)
        Me.Controls.Add(Me.Button005)
        Me.Controls.Add(Me.Button015)
        Me.Controls.Add(Me.Button025)
        Me.Controls.Add(Me.Button035)
        Me.Controls.Add(Me.Button045)
        Me.Controls.Add(Me.Button055)
        Me.Controls.Add(Me.Button065)
        Me.Controls.Add(Me.Button004)
        Me.Controls.Add(Me.Button014)
        Me.Controls.Add(Me.Button024)
        Me.Controls.Add(Me.Button034)
        Me.Controls.Add(Me.Button044)
        Me.Controls.Add(Me.Button054)
        Me.Controls.Add(Me.Button064)
        Me.Controls.Add(Me.Button003)
        Me.Controls.Add(Me.Button013)
        Me.Controls.Add(Me.Button023)
        Me.Controls.Add(Me.Button033)
        Me.Controls.Add(Me.Button043)
        Me.Controls.Add(Me.Button053)
        Me.Controls.Add(Me.Button063)
        Me.Controls.Add(Me.Button002)
        Me.Controls.Add(Me.Button012)
        Me.Controls.Add(Me.Button022)
        Me.Controls.Add(Me.Button032)
        Me.Controls.Add(Me.Button042)
        Me.Controls.Add(Me.Button052)
        Me.Controls.Add(Me.Button062)
        Me.Controls.Add(Me.Button001)
        Me.Controls.Add(Me.Button011)
        Me.Controls.Add(Me.Button021)
        Me.Controls.Add(Me.Button031)
        Me.Controls.Add(Me.Button041)
        Me.Controls.Add(Me.Button051)
        Me.Controls.Add(Me.Button061)
        Me.Controls.Add(Me.Button000)
        Me.Controls.Add(Me.Button010)
        Me.Controls.Add(Me.Button020)
        Me.Controls.Add(Me.Button030)
        Me.Controls.Add(Me.Button040)
        Me.Controls.Add(Me.Button050)
        Me.Controls.Add(Me.Button060)
        Me.Controls.Add(Me.LabelTileTotal)
        Me.Controls.Add(Me.ButtonDie2)
        Me.Controls.Add(Me.ButtonDie1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelIP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelRound)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ButtonNetwork)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmGame"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pyramid"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
