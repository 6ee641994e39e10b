<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgHighScore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.ListViewScores = New System.Windows.Forms.ListView
        Me.ColumnPlace = New System.Windows.Forms.ColumnHeader
        Me.ColumnName = New System.Windows.Forms.ColumnHeader
        Me.ColumnScore = New System.Windows.Forms.ColumnHeader
        Me.ColumnDate = New System.Windows.Forms.ColumnHeader
        Me.ColumnTime = New System.Windows.Forms.ColumnHeader
        Me.OK_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListViewScores
        '
        Me.ListViewScores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnPlace, Me.ColumnName, Me.ColumnScore, Me.ColumnDate, Me.ColumnTime})
        Me.ListViewScores.FullRowSelect = True
        Me.ListViewScores.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewScores.Location = New System.Drawing.Point(12, 12)
        Me.ListViewScores.MultiSelect = False
        Me.ListViewScores.Name = "ListViewScores"
        Me.ListViewScores.Size = New System.Drawing.Size(400, 200)
        Me.ListViewScores.TabIndex = 0
        Me.ListViewScores.UseCompatibleStateImageBehavior = False
        Me.ListViewScores.View = System.Windows.Forms.View.Details
        '
        'ColumnPlace
        '
        Me.ColumnPlace.Text = "Place"
        Me.ColumnPlace.Width = 45
        '
        'ColumnName
        '
        Me.ColumnName.Text = "Name"
        Me.ColumnName.Width = 140
        '
        'ColumnScore
        '
        Me.ColumnScore.Text = "Score"
        Me.ColumnScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnScore.Width = 60
        '
        'ColumnDate
        '
        Me.ColumnDate.Text = "Date"
        Me.ColumnDate.Width = 85
        '
        'ColumnTime
        '
        Me.ColumnTime.Text = "Time"
        Me.ColumnTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnTime.Width = 55
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(337, 222)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'dlgHighScore
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(424, 257)
        Me.Controls.Add(Me.ListViewScores)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgHighScore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pyramid - High Scores"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListViewScores As System.Windows.Forms.ListView
    Friend WithEvents ColumnPlace As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnScore As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents OK_Button As System.Windows.Forms.Button

End Class
