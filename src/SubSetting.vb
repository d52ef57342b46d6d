' Declares the designer-managed part of a settings form: a constructor that builds the controls
' through InitializeComponent, a Dispose override that releases the component container before the
' base form, two public image lists, and six position-array fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form

    '初期化
    Public lstDisplay1LeaveImage As New List(Of Image) 'SUBﾌｫｰﾑ用イメージ悟
    Public lstDisplay1MoveImage As New List(Of Image) 'SUBﾌｫｰﾑ用イメージ悟


    ''' <summary>
    ''' Each array has 401 slots, indices 0 through 400, because a Visual Basic array bound gives
    ''' the upper index, not the count.
    ''' </summary>
    Private SubFrm(400) As VarDeclare.ControlPositionType
    Private SubFrm_HasChi1(400) As VarDeclare.ControlPositionType
    Private SubFrm_HasChi2(400) As VarDeclare.ControlPositionType
    Private SubFrm_HasChi3(400) As VarDeclare.ControlPositionType
    Private SubFrm_HasChi4(400) As VarDeclare.ControlPositionType
    Private SubFrm_HasChi5(400) As VarDeclare.ControlPositionType

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbljoutai As System.Windows.Forms.Label
    Friend WithEvents AT_SETA4High As System.Windows.Forms.Label
    Friend WithEvents AT_SETA4HighName As System.Windows.Forms.Label
    Friend WithEvents Timer3s As System.Windows.Forms.Timer
    Friend WithEvents lblmError As System.Windows.Forms.Label

End Class
