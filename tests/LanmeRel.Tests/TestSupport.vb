''' <summary>
''' Shared by the job tests: a new data folder per test, the program's own start, and answers to the
''' message boxes and dialogs that a job opens (Mono shows them as forms of their own).
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly LocalAppData As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>The captions and texts of the message boxes answered so far.</summary>
    Protected ReadOnly Answered As New List(Of String)
    Private ReadOnly _answers As New Queue(Of DialogResult)
    Private WithEvents _timer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Mono reads My.Settings from the entry program's .config, which a test run has not, so the
    ''' settings of this project's app.config (hosts on this machine) are handed to it here.
    ''' </summary>
    Shared Sub New()
        Dim section = CType(Configuration.ConfigurationManager.GetSection("applicationSettings/LanmeRel.My.MySettings"), Configuration.ClientSettingsSection)
        For Each setting As Configuration.SettingElement In section.Settings
            LanmeRel.My.MySettings.Default(setting.Name) = Convert.ChangeType(setting.Value.ValueXml.InnerText, LanmeRel.My.MySettings.Default.Properties(setting.Name).PropertyType)
        Next
    End Sub

    Protected Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", LocalAppData)
        Using splash As New SplashScreenForm
            splash.Show()
        End Using
        _timer.Start()
    End Sub

    ''' <summary>The next message boxes get these answers; unlisted ones get OK/Yes.</summary>
    Protected Sub Answer(ParamArray results() As DialogResult)
        For Each result In results
            _answers.Enqueue(result)
        Next
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If form.GetType().Name = "MessageBoxForm" Then
                Dim message = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                Answered.Add(form.Text & ": " & CStr(message?.GetValue(form)))
                form.DialogResult = If(_answers.Count > 0, _answers.Dequeue(), DialogResult.OK)
                form.Close()
            End If
        Next
    End Sub

    ''' <summary>Lets the forms handle their pending messages for the given time.</summary>
    Protected Shared Sub Pump(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
        If Directory.Exists(LocalAppData) Then Directory.Delete(LocalAppData, True)
    End Sub
End Class
