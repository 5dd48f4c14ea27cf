' Declares the match window's controls as fields, plus a few private fields for selection,
' dragging and per-team counts. Because each control field is WithEvents, any Handles clause in
' the class can bind an event handler to it. Until they are assigned, the private fields keep
' their type defaults: Nothing for the string, 0 for the integers, False for the flag and (0, 0)
' for the points.
Imports FTLibrary
Imports LanmeRel.Utility
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports AxWMPLib
Imports LanmeRel.Interchange.ContextMenu
Imports System.Runtime.InteropServices

Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly. Because they are
    ''' WithEvents, assigning a new control to a field moves its Handles-bound handlers from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents FieldDragCheckBox As CheckBox
    Friend WithEvents GoalCheckHelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FieldBackLinePanel As System.Windows.Forms.Panel
    Friend WithEvents FieldForwardLinePanel As System.Windows.Forms.Panel
    Friend WithEvents FieldHomeForwardLabel As System.Windows.Forms.Label
    Friend WithEvents FieldHomeBackLabel As System.Windows.Forms.Label
    Friend WithEvents FieldHomeMidfieldLabel As System.Windows.Forms.Label
    Friend WithEvents ShowFieldPositionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FieldAwayBackLabel As System.Windows.Forms.Label
    Friend WithEvents FieldAwayMidfieldLabel As System.Windows.Forms.Label
    Friend WithEvents FieldAwayForwardLabel As System.Windows.Forms.Label
    Friend WithEvents PositionContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PositionMidfieldContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PositionForwardContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PositionBackContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomePlayerPanelAlertEnabledCheckBox As CheckBox
    Friend WithEvents HomePositionPlayerPanelAlertEnabledCheckBox As CheckBox
    Friend WithEvents FieldPlayerPanelAlertEnabledCheckBox As CheckBox
    Friend WithEvents MainNotifyIcon As NotifyIcon
    Friend WithEvents FieldRotationCountLayoutPanel As TableLayoutPanel
    Friend WithEvents FieldRotationCountQuarterPanel As Panel
    Friend WithEvents FieldRotationCountQuarterHeaderLabel As Label
    Friend WithEvents FieldRotationCountMatchPanel As Panel
    Friend WithEvents FieldRotationCountMatchHeaderLabel As Label
    Friend WithEvents FieldRotationCountMatchLabel As Label
    Friend WithEvents SettingsMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents FieldRotationCountSpeedPanel As Panel
    Friend WithEvents FieldRotationCountSpeedHeaderLabel As Label
    Friend WithEvents FieldRotationCountSpeedLabel As Label

    ''' <summary>
    ''' This is Nothing until assigned, so any code that reads it has to allow for a null string.
    ''' </summary>
    Private _selectedContextType As String
    Private _selectedContextID As Integer
    ''' <summary>
    ''' False by default, so no drag state is set until code assigns it.
    ''' </summary>
    Private _playerFieldDrag As Boolean
    ''' <summary>
    ''' This and _playerFieldStart both start at Point.Empty, which is (0, 0).
    ''' </summary>
    Private _playerFieldPoint As Point
    Private _playerFieldStart As Point

#Region "Home Team Variables"

    ''' <summary>
    ''' Starts at 0; VB's default checked arithmetic raises an OverflowException past
    ''' Integer.MaxValue.
    ''' </summary>
    Private _homeFieldCount As Integer

#End Region

#Region "Away Team Variables"

    ''' <summary>
    ''' Held apart from _homeFieldCount, so changing one side's count leaves the other side's
    ''' unchanged.
    ''' </summary>
    Private _awayFieldCount As Integer


#End Region

#Region "Player button arrays"

#End Region

End Class
End Namespace
