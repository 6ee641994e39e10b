<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnlineHS
    Inherits System.Windows.Forms.Form

    'Forma zastępuje metodę dispose na potrzeby czyszczenia listy składników.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wymagane przez projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez projektanta formularzy systemu Windows
    'Do modyfikowania użyj projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
    Me.ButtonRefresh = New System.Windows.Forms.Button
    Me.ButtonGC = New System.Windows.Forms.Button
    Me.ButtonGamePage = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.LabelGameInfo = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.LabelOnlineScoreInfo = New System.Windows.Forms.Label
    Me.ButtonSubmit = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'WebBrowser1
    '
    Me.WebBrowser1.Location = New System.Drawing.Point(1, 37)
    Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
    Me.WebBrowser1.Name = "WebBrowser1"
    Me.WebBrowser1.ScriptErrorsSuppressed = True
    Me.WebBrowser1.Size = New System.Drawing.Size(588, 390)
    Me.WebBrowser1.TabIndex = 0
    Me.WebBrowser1.Url = New System.Uri("http://games.vendor.example/pyramid/highscores.php?scoreboard=LW", System.UriKind.Absolute)
    Me.WebBrowser1.WebBrowserShortcutsEnabled = False
    '
    'ButtonRefresh
    '
    Me.ButtonRefresh.Location = New System.Drawing.Point(439, 8)
    Me.ButtonRefresh.Name = "ButtonRefresh"
    Me.ButtonRefresh.Size = New System.Drawing.Size(115, 23)
    Me.ButtonRefresh.TabIndex = 1
    Me.ButtonRefresh.Text = "Refresh Highscores"
    Me.ButtonRefresh.UseVisualStyleBackColor = True
    '
    'ButtonGC
    '
    Me.ButtonGC.Location = New System.Drawing.Point(32, 8)
    Me.ButtonGC.Name = "ButtonGC"
    Me.ButtonGC.Size = New System.Drawing.Size(127, 23)
    Me.ButtonGC.TabIndex = 2
    Me.ButtonGC.Text = "Go to DraleLix"
    Me.ButtonGC.UseVisualStyleBackColor = True
    '
    'ButtonGamePage
    '
    Me.ButtonGamePage.Location = New System.Drawing.Point(165, 8)
    Me.ButtonGamePage.Name = "ButtonGamePage"
    Me.ButtonGamePage.Size = New System.Drawing.Size(268, 23)
    Me.ButtonGamePage.TabIndex = 3
    Me.ButtonGamePage.Text = "Launch "
    Me.ButtonGamePage.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Location = New System.Drawing.Point(3, 439)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(86, 13)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Your Last Game:"
    '
    'LabelGameInfo
    '
    Me.LabelGameInfo.AutoSize = True
    Me.LabelGameInfo.BackColor = System.Drawing.Color.Transparent
    Me.LabelGameInfo.Location = New System.Drawing.Point(89, 439)
    Me.LabelGameInfo.Name = "LabelGameInfo"
    Me.LabelGameInfo.Size = New System.Drawing.Size(331, 13)
    Me.LabelGameInfo.TabIndex = 5
    Me.LabelGameInfo.Text = "Using mm1 min, ss1 sec, player1 scored sc1 in a mode1 type1 game!"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Location = New System.Drawing.Point(3, 461)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(113, 13)
    Me.Label3.TabIndex = 6
    Me.Label3.Text = "Online Score Eligibility:"
    '
    'LabelOnlineScoreInfo
    '
    Me.LabelOnlineScoreInfo.AutoSize = True
    Me.LabelOnlineScoreInfo.BackColor = System.Drawing.Color.Transparent
    Me.LabelOnlineScoreInfo.Location = New System.Drawing.Point(122, 461)
    Me.LabelOnlineScoreInfo.Name = "LabelOnlineScoreInfo"
    Me.LabelOnlineScoreInfo.Size = New System.Drawing.Size(275, 13)
    Me.LabelOnlineScoreInfo.TabIndex = 7
    Me.LabelOnlineScoreInfo.Text = "You have made a high score! Please press the button >>"
    '
    'ButtonSubmit
    '
    Me.ButtonSubmit.Location = New System.Drawing.Point(403, 456)
    Me.ButtonSubmit.Name = "ButtonSubmit"
    Me.ButtonSubmit.Size = New System.Drawing.Size(115, 23)
    Me.ButtonSubmit.TabIndex = 8
    Me.ButtonSubmit.Text = "Submit Highscore!"
    Me.ButtonSubmit.UseVisualStyleBackColor = True
    '
    'frmOnlineHS
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.BackColor = System.Drawing.Color.LightGray
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(591, 494)
    Me.Controls.Add(Me.ButtonSubmit)
    Me.Controls.Add(Me.LabelOnlineScoreInfo)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.LabelGameInfo)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ButtonGamePage)
    Me.Controls.Add(Me.ButtonGC)
    Me.Controls.Add(Me.ButtonRefresh)
    Me.Controls.Add(Me.WebBrowser1)
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.Name = "frmOnlineHS"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.Text = "Online Scoreboards"
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonGC As System.Windows.Forms.Button
    Friend WithEvents ButtonGamePage As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelGameInfo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelOnlineScoreInfo As System.Windows.Forms.Label
    Friend WithEvents ButtonSubmit As System.Windows.Forms.Button
End Class
