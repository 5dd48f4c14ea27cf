' On load, sets the form's icon and a title built from GlobalCertificate.TitleExtension, then
' fills StatisticListView with one row per Stat in the current match.
Namespace FootyEdit
Public Class BufferForm
    Private Sub LeadTimeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Statistic Lead Times{0}", GlobalModule.GlobalCertificate.TitleExtension)
        Me.LoadStatistics()
    End Sub
    Private Sub LoadStatistics()
        For Each newStat As FTLibrary.Stat In GlobalModule.GlobalMatch.StatCollection
            ' Each row holds the stat name and two further columns, both set to 5.
            Me.StatisticListView.Items.Add(New ListViewItem(New String() {newStat.Name, 5, 5}))
        Next
    End Sub
    Private Sub StatisticListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticListView.SelectedIndexChanged
    End Sub
End Class
End Namespace
