''' <summary>
''' Shows a reminder for an unregistered copy. Load builds the title from the application's version
''' and the days left from mReg.GetDaysLeft, writes the opening paragraph into Label1 and starts
''' Timer1. Each tick then appends the next piece of text to Label1 on a fixed schedule of tick
''' counts. Once the count passes 40, the timer stops and the Yes, No and OK buttons are enabled.
''' Each button closes the dialog with its own DialogResult, which the caller reads.
''' </summary>
Public Class DlgRegInfo

    ''' <summary>
    ''' Yes, No and OK each set a distinct DialogResult before closing, so a caller using ShowDialog
    ''' can tell which was chosen.
    ''' </summary>
    Private Sub Yes_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yes_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub No_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles No_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DlgRegInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sDaysNote As String = ""
        ' GetDaysLeft is called again for the message below, and a result of 0 or less counts as
        ' expired: 0 gives the expired note and 5 gives "(5 days remaining)".
        If (mReg.GetDaysLeft() < 1) Then
            sDaysNote = "(Trial Period Expired)"
        Else
            sDaysNote = "(" & mReg.GetDaysLeft() & " days remaining)"
        End If
        ' Minor and Build are joined without a separator, so version 1.2.3 shows as 1.23 in the
        ' title.
        Me.Text = My.Application.Info.Title & " " & _
                    My.Application.Info.Version.Major & "." & _
                    My.Application.Info.Version.Minor & My.Application.Info.Version.Build & " - Unregistered " _
                    & sDaysNote
        Dim sLabel As String = ""
        sLabel = "Thank you for evaluating Pyramid.  After your payment has been received, "
        sLabel = sLabel & Environment.NewLine & "    you will be given an unlock code to make your current copy (or copies)"
        sLabel = sLabel & Environment.NewLine & "    paid for and legal.  As a result ..." & Environment.NewLine
        Label1.Text = sLabel
        ' Starting the timer here begins the staged text, and the tick handler builds on whatever
        ' Label1 holds at this point.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Counts timer ticks. It is a form field, so it keeps its value between ticks and picks which
    ''' line each tick adds.
    ''' </summary>
    Dim T As Integer = 0
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim sLabel As String = ""
        ' The label is the only store of the accumulated text, so each tick reads it back and
        ' appends to it.
        sLabel = Label1.Text
        T = T + 1
        ' Only the listed tick counts add text. Every other tick, such as 4 or 39, leaves the
        ' label unchanged apart from reassigning it.
        Select Case T
            Case 3
                sLabel = sLabel & Environment.NewLine & "» More exciting options for Pyramid will be available:"
            Case 5
                sLabel = sLabel & Environment.NewLine & _
                            "    - Multiplayer (Hotseat), Network Games, up to 3 rounds per game,"
                sLabel = sLabel & Environment.NewLine & _
                            "       saving high scores, and much more."
            Case 8
                sLabel = sLabel & Environment.NewLine & _
                            "» This window will no longer appear."
            Case 10
                sLabel = sLabel & Environment.NewLine & _
                            "» Your name (or your company name) will be displayed on the About window."
            Case 12
                sLabel = sLabel & Environment.NewLine & _
                            "    (No more shamefully displaying that you are merely evaluating the program.)"
            Case 14
                sLabel = sLabel & Environment.NewLine & _
                            "» You will have done the right thing (both legally and morally)."
            Case 16
                sLabel = sLabel & Environment.NewLine & _
                            "» You will be notified via Email of new releases. (Optional)"
            Case 18
                sLabel = sLabel & Environment.NewLine & _
                            "» You will be eligible for free upgrades to any minor release within the same version"
            Case 20
                sLabel = sLabel & Environment.NewLine & _
                            "    you have purchased and will be given the opportunity to purchase major updates"
            Case 22
                sLabel = sLabel & Environment.NewLine & _
                            "    (up to the same number of licenses you have already paid for) at a"
            Case 24
                sLabel = sLabel & Environment.NewLine & _
                            "    significant discount. See our web site for more details."
            Case 26
                sLabel = sLabel & Environment.NewLine & _
                            "» You will be eligible for special discounts on our other games, and"
            Case 28
                sLabel = sLabel & Environment.NewLine & _
                            "    the possibility of beta testing some of our up and coming titles."
            Case 30
                sLabel = sLabel & Environment.NewLine & _
                            "» Your suggestions for improvements and features will have higher priority."
            Case 32
                sLabel = sLabel & Environment.NewLine & _
                            "» Although technical support is not often necessary, you will naturally be given"
            Case 34
                sLabel = sLabel & Environment.NewLine & _
                            "    more priority and attention regarding technical support than someone that has"
            Case 36
                sLabel = sLabel & Environment.NewLine & _
                            "    not yet paid for the program." & Environment.NewLine
            ' Tick 38 adds the last two lines, ending with the yes-or-no purchase question.
            Case 38
                sLabel = sLabel & Environment.NewLine & _
                            "Visit us at AlrezoComputing.us to register and check for updates and other titles."
                sLabel = sLabel & Environment.NewLine & _
                            "Would you like to see purchase options for Pyramid now?"
        End Select
        Label1.Text = sLabel
        ' The buttons become enabled on tick 41, three ticks after the last text, and stopping the
        ' timer keeps T from counting further.
        If T > 40 Then
            Timer1.Enabled = False
            Me.Yes_Button.Enabled = True
            Me.No_Button.Enabled = True
            Me.OK_Button.Enabled = True
        End If
    End Sub

End Class
