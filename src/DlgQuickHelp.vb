''' <summary>
''' Shows read-only help text. Loading sets the icon and background image, then copies help.txt from
''' the application folder into the text box line by line. OK closes the dialog with an OK result.
''' </summary>
Public Class DlgQuickHelp

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DlgQuickHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.pyramid
        Me.BackgroundImage = System.Drawing.Image.FromFile( _
                My.Application.Info.DirectoryPath & "/gouldcomputing.jpg")
        Dim sr As IO.StreamReader
        Dim sline As String
        Try
            sr = New IO.StreamReader( _
                    My.Application.Info.DirectoryPath & "\help.txt")
            Using sr
                Do
                    sline = sr.ReadLine()
                    TextBox1.AppendText(sline & Environment.NewLine)
                Loop Until sline Is Nothing
                sr.Close()
            End Using
        Catch ex As Exception
            ' Any failure opening or reading the file replaces whatever was already appended with
            ' this message.
            TextBox1.Text = "Could not read help file."
        End Try
    End Sub
End Class
