Partial Class frmJoin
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnJoin As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstSession As System.Windows.Forms.ListBox
    Friend WithEvents lblSession As System.Windows.Forms.Label
    Friend WithEvents tmrUpdateConnections As System.Windows.Forms.Timer
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnJoin = New System.Windows.Forms.Button()
        Me.lblSession = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lstSession = New System.Windows.Forms.ListBox()
        Me.tmrUpdateConnections = New System.Windows.Forms.Timer(Me.components)
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnJoin
        '
        Me.btnJoin.BackColor = System.Drawing.Color.Gainsboro
        Me.btnJoin.Enabled = False
        Me.btnJoin.Location = New System.Drawing.Point(252, 7)
        Me.btnJoin.Name = "btnJoin"
        Me.btnJoin.Size = New System.Drawing.Size(79, 29)
        Me.btnJoin.TabIndex = 2
        Me.btnJoin.Text = "Join"
        Me.btnJoin.UseVisualStyleBackColor = False
        '
        'lblSession
        '
        Me.lblSession.BackColor = System.Drawing.Color.Transparent
        Me.lblSession.Location = New System.Drawing.Point(7, 33)
        Me.lblSession.Name = "lblSession"
        Me.lblSession.Size = New System.Drawing.Size(115, 17)
        Me.lblSession.TabIndex = 0
        Me.lblSession.Text = "Select session to join:"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(250, 47)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 29)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lstSession
        '
        Me.lstSession.BackColor = System.Drawing.Color.White
        Me.lstSession.ForeColor = System.Drawing.Color.Black
        Me.lstSession.Location = New System.Drawing.Point(7, 52)
        Me.lstSession.Name = "lstSession"
        Me.lstSession.Size = New System.Drawing.Size(230, 69)
        Me.lstSession.TabIndex = 1
        '
        'tmrUpdateConnections
        '
        Me.tmrUpdateConnections.Interval = 500
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.Color.White
        Me.txtUser.ForeColor = System.Drawing.Color.Black
        Me.txtUser.Location = New System.Drawing.Point(78, 7)
        Me.txtUser.MaxLength = 30
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(162, 20)
        Me.txtUser.TabIndex = 7
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Location = New System.Drawing.Point(7, 10)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(63, 13)
        Me.label2.TabIndex = 6
        Me.label2.Text = "User Name:"
        '
        'frmJoin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(357, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnJoin)
        Me.Controls.Add(Me.lblSession)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lstSession)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJoin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Join a session"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
