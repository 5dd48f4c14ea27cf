Namespace Interchange
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents AwayPlayerMatchReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FieldPlayerPanelWarningTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FieldPlayerPanelWarningDownButton As System.Windows.Forms.Button
    Friend WithEvents FieldPlayerPanelWarningUpButton As System.Windows.Forms.Button
    Friend WithEvents FieldPlayerPanelBenchDownButton As System.Windows.Forms.Button
    Friend WithEvents FieldPlayerPanelBenchUpButton As System.Windows.Forms.Button
    Friend WithEvents FieldPlayerPanelAlertDownButton As System.Windows.Forms.Button
    Friend WithEvents FieldPlayerPanelAlertUpButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionDetailsPanel As System.Windows.Forms.Panel
    Private WithEvents HomePositionRotationsListView As ListViewEX
    Private WithEvents HomePositionRotationsQuarterColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomePositionRotationsTimeColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents HomePositionRotationsCountColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomePositionRotationsQuarterRateLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionRotationsQuarterSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionRotationsQuarterCountLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanel As System.Windows.Forms.Panel
    Friend WithEvents HomePositionPlayerPanelBenchDownButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelBenchUpButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelAlertDownButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelAlertUpButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelWarningDownButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelWarningUpButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelStatusHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelStatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HomePositionPlayerPanelRotationGroupHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelRotationGroupComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HomePositionPlayerPanelOptionsHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelCloseButton As System.Windows.Forms.PictureBox
    Friend WithEvents HomePositionPlayerPanelRotationsLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelRotationsHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelMatchLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelQuarterLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelCurrentLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelTimeHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelMatchHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelQuarterHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelCurrentHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelWarningTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomePositionPlayerPanelApplyPlayerButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelAlertHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelReportButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelApplyQuarterButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelApplyButton As System.Windows.Forms.Button
    Friend WithEvents HomePositionPlayerPanelBenchLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelAlertLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelWarningLabel As System.Windows.Forms.Label
    Friend WithEvents HomePositionPlayerPanelBenchTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomePositionPlayerPanelAlertTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomePositionPlayerPanelNameLabel As System.Windows.Forms.Label
    Friend WithEvents HomeTableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents HomePlayerPanel As System.Windows.Forms.Panel
    Friend WithEvents HomePlayerPanelBenchDownButton As System.Windows.Forms.Button
    Friend WithEvents HomePlayerPanelBenchUpButton As System.Windows.Forms.Button
    Friend WithEvents HomePlayerPanelAlertDownButton As System.Windows.Forms.Button

End Class
End Namespace
