Option Strict On
Option Explicit On


Namespace My
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("MyGame")>  _
        Public Property SessionName() As String
            Get
                Return CType(Me("SessionName"),String)
            End Get
            Set
                Me("SessionName") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("Player1")>  _
        Public Property NetworkUserName() As String
            Get
                Return CType(Me("NetworkUserName"),String)
            End Get
            Set
                Me("NetworkUserName") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetworkGUID() As System.Guid
            Get
                Return CType(Me("NetworkGUID"),System.Guid)
            End Get
            Set
                Me("NetworkGUID") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property NetworkPlayers() As Integer
            Get
                Return CType(Me("NetworkPlayers"),Integer)
            End Get
            Set
                Me("NetworkPlayers") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("Player One")>  _
        Public Property Player1() As String
            Get
                Return CType(Me("Player1"),String)
            End Get
            Set
                Me("Player1") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player2() As String
            Get
                Return CType(Me("Player2"),String)
            End Get
            Set
                Me("Player2") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player3() As String
            Get
                Return CType(Me("Player3"),String)
            End Get
            Set
                Me("Player3") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player4() As String
            Get
                Return CType(Me("Player4"),String)
            End Get
            Set
                Me("Player4") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player5() As String
            Get
                Return CType(Me("Player5"),String)
            End Get
            Set
                Me("Player5") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player6() As String
            Get
                Return CType(Me("Player6"),String)
            End Get
            Set
                Me("Player6") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player7() As String
            Get
                Return CType(Me("Player7"),String)
            End Get
            Set
                Me("Player7") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Player8() As String
            Get
                Return CType(Me("Player8"),String)
            End Get
            Set
                Me("Player8") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Game() As Integer
            Get
                Return CType(Me("Game"),Integer)
            End Get
            Set
                Me("Game") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property NumberPlayers() As Integer
            Get
                Return CType(Me("NumberPlayers"),Integer)
            End Get
            Set
                Me("NumberPlayers") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property NumberRounds() As Integer
            Get
                Return CType(Me("NumberRounds"),Integer)
            End Get
            Set
                Me("NumberRounds") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName1() As String
            Get
                Return CType(Me("HiName1"),String)
            End Get
            Set
                Me("HiName1") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName2() As String
            Get
                Return CType(Me("HiName2"),String)
            End Get
            Set
                Me("HiName2") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName3() As String
            Get
                Return CType(Me("HiName3"),String)
            End Get
            Set
                Me("HiName3") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName4() As String
            Get
                Return CType(Me("HiName4"),String)
            End Get
            Set
                Me("HiName4") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName5() As String
            Get
                Return CType(Me("HiName5"),String)
            End Get
            Set
                Me("HiName5") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName6() As String
            Get
                Return CType(Me("HiName6"),String)
            End Get
            Set
                Me("HiName6") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName7() As String
            Get
                Return CType(Me("HiName7"),String)
            End Get
            Set
                Me("HiName7") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName8() As String
            Get
                Return CType(Me("HiName8"),String)
            End Get
            Set
                Me("HiName8") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName9() As String
            Get
                Return CType(Me("HiName9"),String)
            End Get
            Set
                Me("HiName9") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HiName10() As String
            Get
                Return CType(Me("HiName10"),String)
            End Get
            Set
                Me("HiName10") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore1() As Integer
            Get
                Return CType(Me("HiScore1"),Integer)
            End Get
            Set
                Me("HiScore1") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore2() As Integer
            Get
                Return CType(Me("HiScore2"),Integer)
            End Get
            Set
                Me("HiScore2") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore3() As Integer
            Get
                Return CType(Me("HiScore3"),Integer)
            End Get
            Set
                Me("HiScore3") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore4() As Integer
            Get
                Return CType(Me("HiScore4"),Integer)
            End Get
            Set
                Me("HiScore4") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore5() As Integer
            Get
                Return CType(Me("HiScore5"),Integer)
            End Get
            Set
                Me("HiScore5") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore6() As Integer
            Get
                Return CType(Me("HiScore6"),Integer)
            End Get
            Set
                Me("HiScore6") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore7() As Integer
            Get
                Return CType(Me("HiScore7"),Integer)
            End Get
            Set
                Me("HiScore7") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore8() As Integer
            Get
                Return CType(Me("HiScore8"),Integer)
            End Get
            Set
                Me("HiScore8") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore9() As Integer
            Get
                Return CType(Me("HiScore9"),Integer)
            End Get
            Set
                Me("HiScore9") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HiScore10() As Integer
            Get
                Return CType(Me("HiScore10"),Integer)
            End Get
            Set
                Me("HiScore10") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate1() As Date
            Get
                Return CType(Me("HiDate1"),Date)
            End Get
            Set
                Me("HiDate1") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate2() As Date
            Get
                Return CType(Me("HiDate2"),Date)
            End Get
            Set
                Me("HiDate2") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate3() As Date
            Get
                Return CType(Me("HiDate3"),Date)
            End Get
            Set
                Me("HiDate3") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate4() As Date
            Get
                Return CType(Me("HiDate4"),Date)
            End Get
            Set
                Me("HiDate4") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate5() As Date
            Get
                Return CType(Me("HiDate5"),Date)
            End Get
            Set
                Me("HiDate5") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate6() As Date
            Get
                Return CType(Me("HiDate6"),Date)
            End Get
            Set
                Me("HiDate6") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate7() As Date
            Get
                Return CType(Me("HiDate7"),Date)
            End Get
            Set
                Me("HiDate7") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate8() As Date
            Get
                Return CType(Me("HiDate8"),Date)
            End Get
            Set
                Me("HiDate8") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate9() As Date
            Get
                Return CType(Me("HiDate9"),Date)
            End Get
            Set
                Me("HiDate9") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiDate10() As Date
            Get
                Return CType(Me("HiDate10"),Date)
            End Get
            Set
                Me("HiDate10") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime1() As Integer
            Get
                Return CType(Me("HiTime1"),Integer)
            End Get
            Set
                Me("HiTime1") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime2() As Integer
            Get
                Return CType(Me("HiTime2"),Integer)
            End Get
            Set
                Me("HiTime2") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime3() As Integer
            Get
                Return CType(Me("HiTime3"),Integer)
            End Get
            Set
                Me("HiTime3") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime4() As Integer
            Get
                Return CType(Me("HiTime4"),Integer)
            End Get
            Set
                Me("HiTime4") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime5() As Integer
            Get
                Return CType(Me("HiTime5"),Integer)
            End Get
            Set
                Me("HiTime5") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime6() As Integer
            Get
                Return CType(Me("HiTime6"),Integer)
            End Get
            Set
                Me("HiTime6") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime7() As Integer
            Get
                Return CType(Me("HiTime7"),Integer)
            End Get
            Set
                Me("HiTime7") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime8() As Integer
            Get
                Return CType(Me("HiTime8"),Integer)
            End Get
            Set
                Me("HiTime8") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime9() As Integer
            Get
                Return CType(Me("HiTime9"),Integer)
            End Get
            Set
                Me("HiTime9") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HiTime10() As Integer
            Get
                Return CType(Me("HiTime10"),Integer)
            End Get
            Set
                Me("HiTime10") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property AI() As Integer
            Get
                Return CType(Me("AI"),Integer)
            End Get
            Set
                Me("AI") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Challenge() As Boolean
            Get
                Return CType(Me("Challenge"),Boolean)
            End Get
            Set
                Me("Challenge") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NewVersion() As Boolean
            Get
                Return CType(Me("NewVersion"),Boolean)
            End Get
            Set
                Me("NewVersion") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SoundOn() As Boolean
            Get
                Return CType(Me("SoundOn"),Boolean)
            End Get
            Set
                Me("SoundOn") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("----")>  _
        Public Property RegSerial() As String
            Get
                Return CType(Me("RegSerial"),String)
            End Get
            Set
                Me("RegSerial") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RegName() As String
            Get
                Return CType(Me("RegName"),String)
            End Get
            Set
                Me("RegName") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("----")>  _
        Public Property RegistrationKey() As String
            Get
                Return CType(Me("RegistrationKey"),String)
            End Get
            Set
                Me("RegistrationKey") = value
            End Set
        End Property
        
        <System.Configuration.UserScopedSettingAttribute(),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("2007-01-01")>  _
        Public Property InstallDate() As String
            Get
                Return CType(Me("InstallDate"),String)
            End Get
            Set
                Me("InstallDate") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Pyramid.My.MySettings
            Get
                Return Global.Pyramid.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
