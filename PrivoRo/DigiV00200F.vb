' Partial Windows Forms class that declares the controls of a form holding a crew and assistant
' selector, read-only labels for record times, distance, speed and drive time, a set of area text
' boxes, and a VSDraw surface. It also declares the layout constants and state fields for graphs
' on that surface. The constructor runs the designer setup, and Dispose releases the designer
' component container. Layout constants place speed, distance and acceleration bands top to bottom
' without overlap.
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class DigiV00200F
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these controls' events with Handles clauses,
    ''' and Friend access exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents CmbCrew_Degi As System.Windows.Forms.ComboBox
    Friend WithEvents TxtArea1_Degi As System.Windows.Forms.TextBox
    Friend WithEvents LblTitle_Belong_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_CarNo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_MaxSpeedInfo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_DistanceInfo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblBelong_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_Crew_Degi As System.Windows.Forms.Label
    Friend WithEvents LblMaxSpeedInfo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_RecStart_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_RecEnd_Degi As System.Windows.Forms.Label
    Friend WithEvents LblRecStart_Degi As System.Windows.Forms.Label
    Friend WithEvents LblRecEnd_Degi As System.Windows.Forms.Label
    Friend WithEvents LblDistanceInfo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_Assistant_Degi As System.Windows.Forms.Label
    Friend WithEvents LblCarNo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblRecTime_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_RecTime_Degi As System.Windows.Forms.Label
    Friend WithEvents LblDriveTimeInfo_Degi As System.Windows.Forms.Label
    Friend WithEvents VSDraw As AxVSDraw8Lib.AxVSDraw
    Friend WithEvents LblTitle_DriveTimeInfo_Degi As System.Windows.Forms.Label
    Friend WithEvents LblLongDrive_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_LongDrive_Degi As System.Windows.Forms.Label
    Friend WithEvents LblTitle_DriveArea_Degi As System.Windows.Forms.Label
    Friend WithEvents TxtArea2_Degi As System.Windows.Forms.TextBox
    Friend WithEvents TxtArea3_Degi As System.Windows.Forms.TextBox
    Friend WithEvents TxtArea4_Degi As System.Windows.Forms.TextBox
    Friend WithEvents TxtArea5_Degi As System.Windows.Forms.TextBox
    Friend WithEvents TxtArea6_Degi As System.Windows.Forms.TextBox
    Friend WithEvents GrpDriveInfo_Degi As System.Windows.Forms.GroupBox
    Friend WithEvents TxtArea7_Degi As System.Windows.Forms.TextBox
    Friend WithEvents TxtArea8_Degi As System.Windows.Forms.TextBox
    Friend WithEvents CmbAssistant_Degi As System.Windows.Forms.ComboBox

    '升降中の判定幅
    Private Const GintScaleWith As Integer = 590

    '升降判定の高さ
    Private Const GintScaleHeight As Integer = 500

    'グラフの開始点
    Private Const GintStartX As Integer = 80

    'グラフの大きさ
    Private Const GintWith As Integer = 480

    '速度
    Private Const GSpeedY As Integer = 45
    ''' <summary>
    ''' The speed band runs from Y 45 to 345 (45 + 300), leaving a 25-unit gap above the distance
    ''' band at 370.
    ''' </summary>
    Private Const GSpeedHeight As Integer = 300

    '距離
    Private Const GKyoriY As Integer = 370
    ''' <summary>
    ''' The distance band spans 370 to 420, ending 10 units above the acceleration band at 430.
    ''' </summary>
    Private Const GKyoriHeight As Integer = 50

    '加速度
    Private Const GKaitenY As Integer = 430
    ''' <summary>
    ''' The acceleration band spans 430 to 480. Horizontally, every band starts at 80 and is 480
    ''' wide, so it ends at 560.
    ''' </summary>
    Private Const GKaitenHeight As Integer = 50

    'カーソル縦線位置
    Private GCursorX As Integer = 0

    'ポジション
    Private GPositionX As Integer = -1

    'ポジション
    Private GPosSec As Decimal = 0

    'Vsdrawの行列設定
    Private gfRangeChange As Boolean = False

    '日報Key用構造体
    Public gstcNippoKey(0) As DigiV99999.StcNippo

    'デフォルト選択日付範囲位置
    Public iDateView As Integer

    'データないラベル
    Public Const StrNull As String = "---"

    'グラフ表示関連
    '0 表示なし、1 速度、 3 距離、5 加速度
    Public gIntGraphFlg As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first so the control fields above exist before the form is
    ''' shown or used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose, where disposing is
        ' True, and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
