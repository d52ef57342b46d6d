' The designer-generated half of the main window's partial class: it declares the window's
' controls and builds them when the form is constructed. These include the menu bar, the status
' strip, a panel with port, speed and reading combo boxes and an OK button, a tab control, and a
' channel user control. It also holds two thread-pool timers, a flag, an alarm history reference
' and six arrays of control position records. Dispose releases the designer container before the
' base form disposes itself.
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Threading
Imports System.Data.OleDb
Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainDisp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before anything else touches the WithEvents fields, because
    ''' until then they are Nothing and their Handles bindings are not attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing is True), not from
            ' the finalizer. The container can be Nothing when no component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChannelNameRegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingOperationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingLoggingDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlarmHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordRegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationConditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionInfomationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusCom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLog As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusComErr As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChannelNameRegistrationNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingOperationSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataLoggingConditionsLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlarmHistoryAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingDataSaveLoadDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordRegistrationPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionInformationVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabelLogStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SettingCommunicationCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This panel groups the communication settings: port, speed and reading choice, confirmed with
    ''' btnOK.
    ''' </summary>
    Friend WithEvents pnlCommCondition As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cmbValueRead As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblReading As System.Windows.Forms.Label
    Friend WithEvents lblCommSpeed As System.Windows.Forms.Label
    Friend WithEvents lblCommPort As System.Windows.Forms.Label
    ''' <summary>
    ''' TimerKoushin is a Windows Forms timer, so its Tick runs on the UI thread and may touch
    ''' controls directly.
    ''' </summary>
    Friend WithEvents TimerKoushin As System.Windows.Forms.Timer
    Friend WithEvents PerChannelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllChannelAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' MainTimer and LoggingTimer are System.Timers.Timer instances, created along with the form.
    ''' Their Elapsed events run on thread-pool threads unless a SynchronizingObject is set, so
    ''' control updates from them need Invoke. LoggingTimer is public so code outside the form can
    ''' start or stop it.
    ''' </summary>
    Dim MainTimer As New System.Timers.Timer
    Public LoggingTimer As New System.Timers.Timer
    Dim MainTimerFlag As Boolean = False

    ''' <summary>
    ''' The channel control is created during field initialization, so it exists even before
    ''' InitializeComponent runs. WithEvents lets its events be handled with Handles clauses.
    ''' </summary>
    Friend WithEvents uctchan As New uctchannel

    ''' <summary>
    ''' This field is not assigned here, so it stays Nothing until other code sets it.
    ''' </summary>
    Public _alarmHistory As SubAlarmHistory


    ''' <summary>
    ''' In VB, Dim x(900) declares the upper bound, not the length. Each of these arrays therefore
    ''' holds 901 entries (0 through 900), while MainFrm_HasChi4 holds 1141 (0 through 1140).
    ''' </summary>
    Dim MainFrm(900) As VarDeclare.ControlPositionType
    Dim MainFrm_HasChi1(900) As VarDeclare.ControlPositionType
    Dim MainFrm_HasChi2(900) As VarDeclare.ControlPositionType
    Dim MainFrm_HasChi3(900) As VarDeclare.ControlPositionType
    Dim MainFrm_HasChi4(1140) As VarDeclare.ControlPositionType
    Dim MainFrm_HasChi5(900) As VarDeclare.ControlPositionType

End Class
