' Declares the main window's fields: controls bound with WithEvents, and public variables for
' product details, licensing limits, the current date, power state, log size, status colors and
' placeholder messages. The class is Partial and carries the DesignerGenerated attribute, so the
' Windows Forms designer pattern applies to it. The variables are Public, so code holding the form
' can read and set them directly. None are Shared, so each frm_Main instance keeps its own copy.
' Fields without an initializer start at their type defaults: False, 0, Nothing, or zero for
' enums.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components in the designer pattern; it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause receive these controls' events; assigning a
    ''' new object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents Menu_Help_Manual As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents Menu_Help_SendMail As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents Menu_Help_SystemInfo As ToolStripMenuItem
    Friend WithEvents StatusStrip_Menu_Zoom As ToolStripDropDownButton
    Friend WithEvents StatusStrip_Zoom_ON As ToolStripMenuItem
    Friend WithEvents StatusStrip_Zoom_OFF As ToolStripMenuItem
    Friend WithEvents pct_DalreZa As PictureBox
    Friend WithEvents nud_Delay_Minutes As NumericUpDown
    Friend WithEvents lbl_Delay_Minutes As Label
    Friend WithEvents pnl_WindowsStart_Option As Panel
    Friend WithEvents chk_Launch_AfterResume As CheckBox
    Friend WithEvents rbt_Daily_WindowsStart As RadioButton
    Friend WithEvents Menu_Option_PCInfo As ToolStripMenuItem
    Friend WithEvents cmb_Weekly_Hour_3 As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents cmb_Weekly_Hour_2 As ComboBox
    Friend WithEvents Label24 As Label
    Friend WithEvents cmb_Weekly_Hour_1 As ComboBox
    Friend WithEvents Label23 As Label
    ''' <summary>
    ''' Twenty-nine grid columns, task_0 through Task_28. VB names are case-insensitive, so the
    ''' mixed capitals do not make names distinct; only the numbers keep them apart.
    ''' </summary>
    Friend WithEvents task_0 As DataGridViewTextBoxColumn
    Friend WithEvents task_1 As DataGridViewTextBoxColumn
    Friend WithEvents task_2 As DataGridViewTextBoxColumn
    Friend WithEvents task_3 As DataGridViewTextBoxColumn
    Friend WithEvents task_4 As DataGridViewTextBoxColumn
    Friend WithEvents task_5 As DataGridViewTextBoxColumn
    Friend WithEvents task_6 As DataGridViewTextBoxColumn
    Friend WithEvents task_7 As DataGridViewTextBoxColumn
    Friend WithEvents task_8 As DataGridViewTextBoxColumn
    Friend WithEvents task_9 As DataGridViewTextBoxColumn
    Friend WithEvents task_10 As DataGridViewTextBoxColumn
    Friend WithEvents task_11 As DataGridViewTextBoxColumn
    Friend WithEvents task_12 As DataGridViewTextBoxColumn
    Friend WithEvents task_13 As DataGridViewTextBoxColumn
    Friend WithEvents task_14 As DataGridViewTextBoxColumn
    Friend WithEvents task_15 As DataGridViewTextBoxColumn
    Friend WithEvents task_16 As DataGridViewTextBoxColumn
    Friend WithEvents task_17 As DataGridViewTextBoxColumn
    Friend WithEvents task_18 As DataGridViewTextBoxColumn
    Friend WithEvents task_19 As DataGridViewTextBoxColumn
    Friend WithEvents task_20 As DataGridViewTextBoxColumn
    Friend WithEvents task_21 As DataGridViewTextBoxColumn
    Friend WithEvents task_22 As DataGridViewTextBoxColumn
    Friend WithEvents task_23 As DataGridViewTextBoxColumn
    Friend WithEvents task_24 As DataGridViewTextBoxColumn
    Friend WithEvents task_25 As DataGridViewTextBoxColumn
    Friend WithEvents Task_26 As DataGridViewTextBoxColumn
    Friend WithEvents Task_27 As DataGridViewTextBoxColumn
    Friend WithEvents Task_28 As DataGridViewTextBoxColumn

#Region "変数"

    '製品情報
    Public App_Name As String = "DalreZa"   'アプリケーション名
    Public App_Fee As Integer = 3000   'アプリケーション料金

    'ライセンス情報
    Public Is_License_Hold As Boolean 'ライセンス保有状況．True=保有，False=未保有
    ''' <summary>
    ''' The initial value of 3 applies until something changes it. Is_License_Hold has no
    ''' initializer, so it starts False.
    ''' </summary>
    Public Schedule_Limit As Integer = 3 'スケジュール設定可能件数．Plan　0=無制限　1〜9999=件数
    ''' <summary>
    ''' Not initialized, so it starts False; together with Schedule_Limit = 3 this sets the default
    ''' over-limit behavior.
    ''' </summary>
    Public Is_Ignore_Event As Boolean 'スケジュール設定可能件数を超えた場合の動作．True=エラー，False=最新のタスク以降無視

    'オブジェクトの入力チェック事前処理
    Public Is_Input_OK As Boolean         '入力チェックOK=True

    'コンテクストメニュー終了
    Public Is_ContextMenu_Exit As Boolean       '「終了」をクリックされた時にTRUEを返す．これ以外は必ず閉じる時に最小化

    'オリジナルサイズ
    Private OriginalSize As System.Drawing.Size     '変動時のフォームサイズ初期値

    'システム日付
    Public system_Month As Integer
    Public system_Day As Integer
    Public system_Week_N As Integer
    Public system_WOD As String
    ''' <summary>
    ''' Stored as an Integer, so DayOfWeek maps Sunday to 0 through Saturday to 6; for example, a
    ''' Wednesday is 3.
    ''' </summary>
    Public system_WOD_Num As Integer 'System.DayOfWeek
    Public system_YMD As String

    'タスク駆動間隔（秒）
    Public Check_Interval As Integer

    '稼働モード
    Public Current_PowerMode As String

    '電源モード 
    Public PL_Status As System.Windows.Forms.PowerLineStatus  '電源の接続状態
    ''' <summary>
    ''' BatteryChargeStatus is a flags enum, so one value can combine states, such as High together
    ''' with Charging.
    ''' </summary>
    Public BC_Status As System.Windows.Forms.BatteryChargeStatus  '電源の充電状態
    Public BL_Percent As Single 'バッテリー残量(% 0.0~100.0)

    '残り時間
    Public Is_Power_Condition_OK As Boolean

    'テスト実行中
    Public Is_Exec_Test As Boolean

    'ログ上限件数
    Public Log_Max As Integer = 1000 '4，10，100，500，1000，0=無制限

    '定数：色
    Public color_Default As Color = Color.Cornsilk
    Public color_Prompt As Color = Color.Yellow
    ''' <summary>
    ''' These are Public fields, not constants, so any code with a form reference can change them at
    ''' run time. The order from Cornsilk through Yellow and Orange to Red follows their names, from
    ''' default to warning.
    ''' </summary>
    Public color_Caution As Color = Color.Orange
    Public color_Warning As Color = Color.Red

    'メッセージ
    '定数:メッセージ
    Public Default_FileName_Msg As String = "（ファイル参照、ドロップ、URL 入力、またはシステムタスクで登録してください）"
    ''' <summary>
    ''' Both messages are ordinary Public strings set when the form is constructed, so changing the
    ''' text here changes it for every use of these fields.
    ''' </summary>
    Public Default_lbl_Middle_Msg As String = "↑ ここにファイルをドロップすることもできます"

#End Region

End Class
