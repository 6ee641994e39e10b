''' <summary>
''' Lets the user pick a discovered DirectPlay session and join it through the supplied
''' ClsNetworkGame. EnumHost events add or refresh list entries keyed by instance GUID. A timer
''' drops entries not seen for over two seconds and asks for hosts again. Join saves the user name,
''' stops the timer and calls Connect. ConnectionResult then closes the form with OK, or restarts
''' the timer after a failure.
''' </summary>
Public Class frmJoin

    ''' <summary>
    ''' The client must be assigned here because Load calls EnumHosts on it, and the Handles clauses
    ''' below need it set to receive its events.
    ''' </summary>
    Public Sub New(ByRef GameClient As ClsNetworkGame)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        objGameClient = GameClient
    End Sub

    Private Sub objGameClient_ConnectionResult(ByVal Connected As Boolean, ByVal ErrCode As Microsoft.DirectX.DirectPlay.ResultCode) Handles objGameClient.ConnectionResult
        ' Only ErrCode decides the outcome; the Connected flag is ignored.
        If ErrCode = Microsoft.DirectX.DirectPlay.ResultCode.Success Then
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show("Unable to connect.  Error: " & CInt(ErrCode))
            ' The attempt is over, so the list is pruned and refreshed again.
            tmrUpdateConnections.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Join stays disabled until a session is selected, since both handled events fire as the
    ''' selection changes.
    ''' </summary>
    Private Sub SelectedChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSession.SelectedIndexChanged, lstSession.SelectedValueChanged
        btnJoin.Enabled = (lstSession.SelectedItem IsNot Nothing)
    End Sub

    ''' <summary>
    ''' A double-click on a list entry joins the same way as the button, after the same checks for a
    ''' user name and a selection.
    ''' </summary>
    Private Sub btnJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJoin.Click, lstSession.DoubleClick
        If txtUser.Text = Nothing Or txtUser.Text = "" Then
            MessageBox.Show("Please enter a username before clicking JOIN.", "Join Game", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If lstSession.SelectedItem Is Nothing Then
            MessageBox.Show("Please select a session before clicking JOIN.", "Join Game", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        My.Settings.NetworkUserName = txtUser.Text
        objGameClient.SetUserInfo(txtUser.Text)
        ' Stopping the timer keeps the list from being pruned or re-enumerated while the
        ' connection attempt is in progress.
        tmrUpdateConnections.Enabled = False
        ' Every list item is a stSessionInfo because ListHosts is the only code that adds items.
        Dim SessionInfo As stSessionInfo = CType(lstSession.SelectedItem, stSessionInfo)
        objGameClient.SessionName = SessionInfo.AppDesc.SessionName
        objGameClient.Connect(SessionInfo.AppDesc, SessionInfo.Host, SessionInfo.device)
    End Sub

    Private Sub frmJoin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set up the icon.
        Me.Icon = My.Resources.dralelix
        Me.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/" & "dralelix.jpg")
        txtUser.Text = My.Settings.NetworkUserName
        ' With no saved name, the Windows login name is used instead.
        If txtUser.Text = Nothing Or txtUser.Text = "" Then
            txtUser.Text = System.Windows.Forms.SystemInformation.UserName

        End If
        'Find available hosts.
        objGameClient.EnumHosts()
        tmrUpdateConnections.Enabled = True
    End Sub

    Private Structure stSessionInfo
        ''' <summary>
        ''' LastEnumTime holds Environment.TickCount from the last time this host was reported, and
        ''' the timer reads it.
        ''' </summary>
        Dim LastEnumTime As Integer
        Dim AppDesc As Microsoft.DirectX.DirectPlay.ApplicationDescription
        Dim Host As Microsoft.DirectX.DirectPlay.Address
        Dim device As Microsoft.DirectX.DirectPlay.Address

        ''' <summary>
        ''' The ListBox shows this text. For example, 3 of 8 players gives "Name (Players: 3/8)",
        ''' and a MaxPlayers of zero gives "Name (Players: 3)".
        ''' </summary>
        Public Overrides Function ToString() As String
            If AppDesc.MaxPlayers > 0 Then
                Return AppDesc.SessionName & " (Players: " & AppDesc.CurrentPlayers & "/" & AppDesc.MaxPlayers & ")"
            Else
                Return AppDesc.SessionName & " (Players: " & AppDesc.CurrentPlayers & ")"
            End If
        End Function
    End Structure

    Private Sub ListHosts(ByVal AppDesc As Microsoft.DirectX.DirectPlay.ApplicationDescription, ByVal Host As Microsoft.DirectX.DirectPlay.Address, ByVal device As Microsoft.DirectX.DirectPlay.Address) Handles objGameClient.EnumHost
        Dim blnFound As Boolean = False

        'Build a record.
        Dim NewSessionInfo As New stSessionInfo
        NewSessionInfo.AppDesc = AppDesc
        NewSessionInfo.device = device
        NewSessionInfo.Host = Host
        NewSessionInfo.LastEnumTime = Environment.TickCount

        'Search for the record and update it.
        Dim i As Integer
        ' Any entry with a matching GuidInstance is replaced, which refreshes its timestamp and
        ' player counts instead of adding a duplicate row.
        For i = 0 To lstSession.Items.Count - 1
            If NewSessionInfo.AppDesc.GuidInstance.Equals(lstSession.Items.Item(i).AppDesc.GuidInstance) Then
                lstSession.Items.Item(i) = NewSessionInfo
                blnFound = True
            End If
        Next i

        'Otherwise add a new one.
        If blnFound = False Then
            lstSession.Items.Add(NewSessionInfo)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        objGameClient.EnumHostsCancel()
    End Sub

    Private Sub tmrUpdateConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateConnections.Tick
        Dim i As Integer
        For i = 0 To lstSession.Items.Count - 1
            ' For example, with TickCount at 10500 and LastEnumTime at 8000, 2500 exceeds 2000 and
            ' the entry is removed.
            If Environment.TickCount - lstSession.Items.Item(i).LastEnumTime > 2000 Then
                'We haven't seen the host in over two seconds, get rid of it.
                lstSession.Items.RemoveAt(i)
                ' Leaving the loop after RemoveAt avoids indexing past the shortened list, so at
                ' most one stale entry goes per tick.
                Exit For
            End If
        Next i

        'Find some more hosts.
        objGameClient.EnumHosts()
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses above receive ConnectionResult and EnumHost.
    ''' </summary>
    Private WithEvents objGameClient As ClsNetworkGame
End Class
