''' <summary>
''' About window: the version, the copyright lines of the start screen and who the copy is
''' registered to, or that it is unregistered with its days left.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.pyramid
        Me.Text = "About " & My.Application.Info.Title
        LabelProductName.Text = My.Application.Info.Title
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        If mReg.CheckKey("") Then
            LabelRegistered.Text = "Registered to: " & My.Settings.RegName
        ElseIf mReg.GetDaysLeft() < 1 Then
            LabelRegistered.Text = "This copy is unregistered (Trial Period Expired)"
        Else
            LabelRegistered.Text = "This copy is unregistered (" & CStr(mReg.GetDaysLeft()) & " days remaining)"
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
