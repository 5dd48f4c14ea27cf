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
    Private ReadOnly _watchers As New List(Of Timer)
    ''' <summary>The type names of the forms that WhenShown acted on, in order.</summary>
    Protected ReadOnly Shown As New List(Of String)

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

    ''' <summary>
    ''' Acts on the next form of this type once it shows (a dialog opened with ShowDialog, which blocks
    ''' the caller), then closes it if the action left it open.
    ''' </summary>
    Protected Sub WhenShown(typeName As String, Optional act As Action(Of Form) = Nothing)
        WhenShown(Function(form) form.GetType().Name = typeName, act)
    End Sub

    Protected Sub WhenShown(Of T As Form)(act As Action(Of T))
        WhenShown(Function(form) TypeOf form Is T, Sub(form) act(DirectCast(form, T)))
    End Sub

    Private Sub WhenShown(fits As Func(Of Form, Boolean), act As Action(Of Form))
        Dim watcher As New Timer With {.Interval = 50}
        _watchers.Add(watcher)
        AddHandler watcher.Tick,
            Sub()
                Dim form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso fits(f))
                If form Is Nothing Then Return
                watcher.Stop()
                Shown.Add(form.GetType().Name)
                act?.Invoke(form)
                If Not form.IsDisposed AndAlso form.Visible Then form.Close()
            End Sub
        watcher.Start()
    End Sub

    ''' <summary>Lets the forms handle their pending messages for the given time.</summary>
    Protected Shared Sub Pump(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Protected Shared Sub PumpUntil(condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(15)
        Do
            Pump(50)
        Loop Until condition() Or Now > until
    End Sub

    Protected Const Members As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic

    ''' <summary>A field or property of an object (a form's control or menu item by its name in the designer).</summary>
    Protected Shared Function Member(Of T)(target As Object, name As String) As T
        Dim type As Type = target.GetType()
        Do Until type Is Nothing
            Dim field = type.GetField(name, Members)
            If field IsNot Nothing Then Return CType(field.GetValue(target), T)
            Dim [property] = type.GetProperty(name, Members)
            If [property] IsNot Nothing Then Return CType([property].GetValue(target), T)
            type = type.BaseType
        Loop
        Throw New MissingMemberException(name)
    End Function

    ''' <summary>Presses a button or menu item of a form.</summary>
    Protected Shared Sub Press(owner As Object, name As String)
        Member(Of Object)(owner, name).PerformClick()
    End Sub

    ''' <summary>Calls a form's own method or event handler as its control or menu would (sender Nothing and EventArgs.Empty unless other arguments are given).</summary>
    Protected Shared Sub Handle(target As Object, name As String, Optional args() As Object = Nothing)
        target.GetType().GetMethod(name, Members).Invoke(target, If(args, {Nothing, EventArgs.Empty}))
    End Sub

    ''' <summary>Raises a control's event as the user's mouse or keyboard does (OnMouseClick, OnClick...).</summary>
    Protected Shared Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, Members, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    ''' <summary>A left click of the mouse on the control.</summary>
    Protected Shared Sub MouseClick(control As Control)
        Raise(control, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    ''' <summary>Types the path into a file dialog (Mono shows it as a form of its own) and presses its Open/Save button.</summary>
    Protected Shared Sub ConfirmFile(form As Form, path As String)
        Dim dialog As Object = Member(Of Object)(form, "owner")
        Member(Of ComboBox)(dialog, "fileNameComboBox").Text = path
        Member(Of Button)(dialog, "openSaveButton").PerformClick()
    End Sub

    ''' <summary>
    ''' New Match of a bundled league (its first two clubs, the first venue, round 1) with the named check
    ''' boxes ticked (Nothing ticks none), then Select Players with the first 22 of each named list (and the pick, if given).
    ''' The match selector is open next.
    ''' </summary>
    Protected Shared Sub NewMatch(league As String, lists() As String, Optional checks() As String = Nothing, Optional pick As Action(Of Form) = Nothing)
        Dim newMatch As Form = LanmeRel.My.MyProject.Forms.NewMatchForm
        newMatch.Show()
        Member(Of ComboBox)(newMatch, "LeagueComboBox").SelectedItem = league
        Member(Of ComboBox)(newMatch, "HomeComboBox").SelectedIndex = 0
        Member(Of ComboBox)(newMatch, "AwayComboBox").SelectedIndex = 1
        Member(Of ComboBox)(newMatch, "VenueComboBox").SelectedIndex = 0
        Member(Of TextBox)(newMatch, "RoundTextBox").Text = "1"
        For Each box In If(checks, {})
            If box IsNot Nothing Then Member(Of CheckBox)(newMatch, box).Checked = True
        Next
        Member(Of Button)(newMatch, "OkButton").PerformClick()
        Pump(50)
        Dim selectPlayers As Form = LanmeRel.My.MyProject.Forms.SelectPlayersForm
        For Each list In lists
            For i As Integer = 0 To 21
                Member(Of ListView)(selectPlayers, list).Items(i).Checked = True
            Next
        Next
        pick?.Invoke(selectPlayers)
        Member(Of Button)(selectPlayers, "OkButton").PerformClick()
    End Sub

    ''' <summary>Picks the product (FootyEdit, FootyStat, Interchange) in the match selector and presses OK.</summary>
    Protected Shared Sub Choose(product As String)
        Handle(MatchSelectorFormThread, product & "PictureBox_Click")
        MatchSelectorFormThread.OkButton.PerformClick()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _watchers.ForEach(Sub(watcher) watcher.Stop())
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
        If Directory.Exists(LocalAppData) Then Directory.Delete(LocalAppData, True)
    End Sub
End Class
