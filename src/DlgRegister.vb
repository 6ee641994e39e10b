''' <summary>
''' Collects the name (or company), serial and unlock code and stores them in My.Settings.RegName,
''' RegSerial and RegistrationKey. The caller reads the result through mReg.CheckKey("").
''' </summary>
Public Class DlgRegister

    ''' <summary>
    ''' A refused entry counts in mReg.RegTries and puts the previous values back, so a copy that
    ''' was registered before stays registered.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim OldName As String = My.Settings.RegName
        Dim OldSerial As String = My.Settings.RegSerial
        Dim OldKey As String = My.Settings.RegistrationKey
        My.Settings.RegName = TextBoxName.Text.Trim
        My.Settings.RegSerial = TextBoxSerial.Text.Trim
        My.Settings.RegistrationKey = TextBoxKey.Text.Trim
        If mReg.CheckKey("") Then
            My.Settings.Save()
        Else
            mReg.RegTries = mReg.RegTries + 1
            My.Settings.RegName = OldName
            My.Settings.RegSerial = OldSerial
            My.Settings.RegistrationKey = OldKey
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DlgRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.pyramid
    End Sub

End Class
