Imports System.ComponentModel
Imports LanmeRel.SettingsLibrary
Imports LanmeRel.DataMatrixLibrary

Namespace FootyStat
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PercenterGridUpButton As System.Windows.Forms.Button
    Friend WithEvents PercenterGridListView As System.Windows.Forms.ListView
    Friend WithEvents PercenterGridHeadingColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PercenterGridTypeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PercenterGridStatisticColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents StatisticApplyButton As System.Windows.Forms.Button
    Friend WithEvents StatisticTypePanel As System.Windows.Forms.Panel
    Friend WithEvents StatisticTypeOtherRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticTypePercenterRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticTypeMarkRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticTypeHandballRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticTypeKickRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticInfluencePanel As System.Windows.Forms.Panel
    Friend WithEvents StatisticInfluenceNeutralRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticInfluenceNegativeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticInfluencePositiveRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StatisticInfluenceLabel As System.Windows.Forms.Label
    Friend WithEvents StatisticTypeLabel As System.Windows.Forms.Label
    Friend WithEvents StatisticNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StatisticNameLabel As System.Windows.Forms.Label
    Friend WithEvents StatisticForeColourLabel As System.Windows.Forms.Label
    Friend WithEvents StatisticBackColourLabel As System.Windows.Forms.Label
    Friend WithEvents StatisticForeColourPanel As System.Windows.Forms.Panel
    Friend WithEvents StatisticBackColourPanel As System.Windows.Forms.Panel
    Friend WithEvents StatisticDeleteButton As System.Windows.Forms.Button
    Friend WithEvents StatisticAddButton As System.Windows.Forms.Button
    Friend WithEvents StatisticPanel As System.Windows.Forms.Panel
    Friend WithEvents StatisticDownButton As System.Windows.Forms.Button
    Friend WithEvents StatisticUpButton As System.Windows.Forms.Button
    Friend WithEvents StatisticCancelButton As System.Windows.Forms.Button

    'Statistics tab page
    Dim _statButton(GlobalSettings.FootyStat.StatCollection.Count - 1) As Button
    ''' <summary>
    ''' This is not initialised and so starts at 0, the same starting value that _selectedColumn is
    ''' given explicitly.
    ''' </summary>
    Dim _selectedStat As Integer
    'Grid Designer tab page
    Dim _selectedColumn As Integer = 0
#Region "Create and Initialise the Form"
    ''' <summary>
    ''' Field initializers run before InitializeComponent, so the _statButton array is sized from
    ''' the statistic count at the moment this form is created. With no statistics its upper bound
    ''' is -1, which gives an empty array. CreateStatisticCollection sizes it again whenever it
    ''' rebuilds the buttons.
    ''' Every WithEvents control field stays Nothing until InitializeComponent has assigned it, so
    ''' nothing in the constructor may touch a control before that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched there. The components container can be Nothing when the designer
            ' created no components that needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls and window handle here, so this call must
            ' run last and must not be skipped.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
