' Edits one video tag of the global match. On load the form finds the tag in the chosen quarter's
' VideoTags whose MatchID matches, and fills the boxes with its times converted by CalcMinutes.
' Each text change rechecks whether OK may be enabled. OK writes the times, converted back to
' seconds by CalcSeconds, into that same tag. TagQuarter and TagMatchID must be set before the
' form loads, because Load reads them.
Imports FTLibrary
Imports FTLibrary.FootyEdit

Namespace FootyEdit
Public Class EditVideoTagForm

    Dim _TagQuarter As Integer
    Dim _TagMatchID As Integer

    Sub New()
        InitializeComponent()
    End Sub
#Region "Properties"
    Public Property TagQuarter As Integer
        Get
            Return _TagQuarter
        End Get
        Set(value As Integer)
            _TagQuarter = value
        End Set
    End Property
    Public Property TagMatchID As Integer
        Get
            Return _TagMatchID
        End Get
        Set(value As Integer)
            _TagMatchID = value
        End Set
    End Property
#End Region
#Region "Methods"
    Private Sub OKCheck()
        'changes enabled status of 'OK' button depending on whether all mandatory fields are filled correctly
        If StartTimeTextBox.Text.Contains("_") Or EndTimeTextBox.Text.Contains("_") Or NameTextBox.Text = "" Or PreBufferTextBox.Text.Contains("_") Or PostBufferTextBox.Text.Contains("_") Then
            OkButton.Enabled = False
        ElseIf CalcSeconds(StartTimeTextBox.Text) > CalcSeconds(EndTimeTextBox.Text) Then
            OkButton.Enabled = False
        Else
            OkButton.Enabled = True
        End If
    End Sub
    Private Sub EditDataTagForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon

        'set title
        Me.Text = String.Format("Edit VideoTag{0}", GlobalCertificate.TitleExtension)
        ' Only the first tag with a matching MatchID is loaded; if none matches, the boxes keep
        ' their designer contents.
        For Each tag As DataTag In GlobalMatch.Quarter(TagQuarter).VideoTags
            If tag.MatchID = TagMatchID Then
                StartTimeTextBox.Text = CalcMinutes(tag.StartTime, False)
                EndTimeTextBox.Text = CalcMinutes(tag.EndTime, False)
                NameTextBox.Text = tag.Name
                PreBufferTextBox.Text = CalcMinutes(tag.PreBuffer, False)
                PostBufferTextBox.Text = CalcMinutes(tag.PostBuffer, False)
                Exit For
            End If
        Next
    End Sub
    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles StartTimeTextBox.TextChanged, EndTimeTextBox.TextChanged, NameTextBox.TextChanged, PreBufferTextBox.TextChanged, PostBufferTextBox.TextChanged
        OKCheck()
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' Repeats Load's lookup and changes the tag object inside the quarter's list, so callers
        ' see the edit there.
        For Each tag As DataTag In GlobalMatch.Quarter(TagQuarter).VideoTags
            If tag.MatchID = TagMatchID Then
                tag.StartTime = CalcSeconds(StartTimeTextBox.Text)
                tag.EndTime = CalcSeconds(EndTimeTextBox.Text)
                tag.Name = NameTextBox.Text
                tag.PreBuffer = CalcSeconds(PreBufferTextBox.Text)
                tag.PostBuffer = CalcSeconds(PostBufferTextBox.Text)
                Exit For
            End If
        Next

        ' Setting DialogResult closes a modal form.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region
End Class
End Namespace
