Imports System.Linq
Imports System.Reflection
Imports Pyramid

''' <summary>
''' Helpers shared by the test classes.
''' </summary>
Friend Module TestSupport

    Friend ReadOnly Property Settings() As Pyramid.My.MySettings
        Get
            Return Pyramid.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Runs job and then puts back every setting (saved again) and mReg.RegTries as they were.
    ''' </summary>
    Friend Sub KeepingSettings(ByVal job As Action)
        Dim oldSettings As New Dictionary(Of String, Object)
        For Each p As System.Configuration.SettingsProperty In settings.Properties
            oldSettings(p.Name) = settings(p.Name)
        Next
        Dim oldTries As Integer = mReg.RegTries
        Try
            job()
        Finally
            For Each kv As KeyValuePair(Of String, Object) In oldSettings
                settings(kv.Key) = kv.Value
            Next
            settings.Save()
            mReg.RegTries = oldTries
        End Try
    End Sub

    ''' <summary>
    ''' A timer that, while a modal dialog runs, hands every open form of the program to onForm,
    ''' and after 10 s closes any modal form still open, so that no test can hang.
    ''' </summary>
    Friend Function Watching(ByVal onForm As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 100}
        Dim deadline As Date = Date.Now.AddSeconds(10)
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   onForm(f)
                                   If Date.Now > deadline AndAlso f.Modal AndAlso Not f.IsDisposed Then f.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Pumps the message loop until done holds or ten seconds pass; returns done.
    ''' </summary>
    Friend Function WaitFor(ByVal done As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(10)
        While Not done() AndAlso Date.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' Calls a member that the program keeps to itself (an event handler, say) on target, as the
    ''' program itself would call it, and returns what it returns.
    ''' </summary>
    Friend Function CallHidden(ByVal target As Object, ByVal name As String, ParamArray ByVal args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' The text of a MessageBox, which Mono keeps in a field of its message box form; the form's
    ''' own Text for any other form.
    ''' </summary>
    Friend Function MessageText(ByVal box As Form) As String
        Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(text Is Nothing, box.Text, CStr(text.GetValue(box)))
    End Function
End Module
