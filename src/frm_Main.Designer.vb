Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
                ' Mono's NotifyIcon does not join the container that it is given.
                NotifyIcon.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

#Region "フォームのコントロールと初期化"

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Open_File = New System.Windows.Forms.Button()
        Me.btn_Delete_Task = New System.Windows.Forms.Button()
        Me.btn_Save_Task = New System.Windows.Forms.Button()
        Me.cmb_Monthly_Day_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_Day_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_Day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Daily_Hour = New System.Windows.Forms.ComboBox()
        Me.rbt_Daily_HourMinutes = New System.Windows.Forms.RadioButton()
        Me.cmb_FileName = New System.Windows.Forms.ComboBox()
        Me.chk_Daily_YN = New System.Windows.Forms.CheckBox()
        Me.btn_Exec_Test = New System.Windows.Forms.Button()
        Me.btn_Open_SystemTask = New System.Windows.Forms.Button()
        Me.cmb_SystemTask = New System.Windows.Forms.ComboBox()
        Me.cmb_Daily_Minutes = New System.Windows.Forms.ComboBox()
        Me.txt_Memo = New System.Windows.Forms.TextBox()
        Me.cmb_Weekly_DOW_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_Weekly_DOW_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Weekly_DOW_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_Week_N_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_DOW_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_Week_N_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_DOW_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_Week_N_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Monthly_DOW_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Yearly_Day_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_Yearly_Day_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Yearly_Day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Yearly_Month_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Yearly_Month_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Yearly_Month_3 = New System.Windows.Forms.ComboBox()
        Me.nud_Delay_Minutes = New System.Windows.Forms.NumericUpDown()
        Me.rbt_Daily_WindowsStart = New System.Windows.Forms.RadioButton()
        Me.cmb_Weekly_Hour_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Weekly_Hour_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Weekly_Hour_3 = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Timer_Launch = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.Menu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Show_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Export_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Show_Task = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Option = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator____01 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Option_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator____02 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Option_License_Order = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Option_License_Regist = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator____03 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Option_PCInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_SendMail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_SystemInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgv_Task = New System.Windows.Forms.DataGridView()
        Me.task_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.task_25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Task_26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Task_27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Task_28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_Log = New System.Windows.Forms.DataGridView()
        Me.Log_Object = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.memo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Result = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grp_Schedule_Items = New System.Windows.Forms.GroupBox()
        Me.grp_Weekly = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grp_Daily = New System.Windows.Forms.GroupBox()
        Me.pnl_WindowsStart_Option = New System.Windows.Forms.Panel()
        Me.chk_Launch_AfterResume = New System.Windows.Forms.CheckBox()
        Me.lbl_Delay_Minutes = New System.Windows.Forms.Label()
        Me.lbl_Launch_after_FixedTime = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LShape_WindowStart = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.grp_Yearly = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grp_Monthly = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_Check_Interval = New System.Windows.Forms.Label()
        Me.lbl_Msg_Header = New System.Windows.Forms.Label()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyIcon_ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenu_Show_Dalreza = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenu_Exit_Dalreza = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Task_Count = New System.Windows.Forms.Label()
        Me.lbl_Msg_Middle = New System.Windows.Forms.Label()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusStrip_Menu_Zoom = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StatusStrip_Zoom_ON = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip_Zoom_OFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_StripStatus_Zoom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnl_Main = New System.Windows.Forms.Panel()
        Me.pct_DalreZa = New System.Windows.Forms.PictureBox()
        Me.lbl_Current_Power_Status = New System.Windows.Forms.Label()
        Me.lbl_Setting_Contents = New System.Windows.Forms.Label()
        Me.lbl_Lamp = New System.Windows.Forms.Label()
        Me.lbl_Now = New System.Windows.Forms.Label()
        Me.Timer_SystemDate = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Now = New System.Windows.Forms.Timer(Me.components)
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        CType(Me.nud_Delay_Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip.SuspendLayout()
        CType(Me.dgv_Task, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Log, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Schedule_Items.SuspendLayout()
        Me.grp_Weekly.SuspendLayout()
        Me.grp_Daily.SuspendLayout()
        Me.pnl_WindowsStart_Option.SuspendLayout()
        Me.grp_Yearly.SuspendLayout()
        Me.grp_Monthly.SuspendLayout()
        Me.NotifyIcon_ContextMenu.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.pnl_Main.SuspendLayout()
        CType(Me.pct_DalreZa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Open_File
        '
        Me.btn_Open_File.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Open_File.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_Open_File.Location = New System.Drawing.Point(14, 35)
        Me.btn_Open_File.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Open_File.Name = "btn_Open_File"
        Me.btn_Open_File.Size = New System.Drawing.Size(100, 35)
        Me.btn_Open_File.TabIndex = 0
        Me.btn_Open_File.Text = "ファイル参照"
        Me.ToolTip.SetToolTip(Me.btn_Open_File, "ファイル（ソフトの実行ファイル、データファイル、リンク、URL など）を参照します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［ファイル参照］ボタンでフ" &
        "ァイルを参照することができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［システムタスク］ボタンで Windows Update などのシステムタスクを選択できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
        "ファイル名のボックスにドラッグ＆ドロップすることもできます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "URL ならコピー＆ペーストしてください。")
        Me.btn_Open_File.UseVisualStyleBackColor = False
        '
        'btn_Delete_Task
        '
        Me.btn_Delete_Task.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Delete_Task.Location = New System.Drawing.Point(827, 665)
        Me.btn_Delete_Task.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete_Task.Name = "btn_Delete_Task"
        Me.btn_Delete_Task.Size = New System.Drawing.Size(62, 35)
        Me.btn_Delete_Task.TabIndex = 8
        Me.btn_Delete_Task.Text = "削除"
        Me.ToolTip.SetToolTip(Me.btn_Delete_Task, "表示されているタスクを削除します。")
        Me.btn_Delete_Task.UseVisualStyleBackColor = False
        '
        'btn_Save_Task
        '
        Me.btn_Save_Task.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Save_Task.Location = New System.Drawing.Point(694, 665)
        Me.btn_Save_Task.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Save_Task.Name = "btn_Save_Task"
        Me.btn_Save_Task.Size = New System.Drawing.Size(94, 35)
        Me.btn_Save_Task.TabIndex = 7
        Me.btn_Save_Task.Text = "保存"
        Me.ToolTip.SetToolTip(Me.btn_Save_Task, "表示されているタスクを保存します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "既に登録されていれば修正となり、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録されていないな" &
        "ら新規追加となります。")
        Me.btn_Save_Task.UseVisualStyleBackColor = False
        '
        'cmb_Monthly_Day_3
        '
        Me.cmb_Monthly_Day_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_Day_3.FormattingEnabled = True
        Me.cmb_Monthly_Day_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_Day_3.Location = New System.Drawing.Point(578, 26)
        Me.cmb_Monthly_Day_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_Day_3.MaxLength = 2
        Me.cmb_Monthly_Day_3.Name = "cmb_Monthly_Day_3"
        Me.cmb_Monthly_Day_3.Size = New System.Drawing.Size(74, 27)
        Me.cmb_Monthly_Day_3.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_Day_3, "毎月・何日に起動するかを指定します。")
        '
        'cmb_Monthly_Day_2
        '
        Me.cmb_Monthly_Day_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_Day_2.FormattingEnabled = True
        Me.cmb_Monthly_Day_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_Day_2.Location = New System.Drawing.Point(359, 26)
        Me.cmb_Monthly_Day_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_Day_2.MaxLength = 2
        Me.cmb_Monthly_Day_2.Name = "cmb_Monthly_Day_2"
        Me.cmb_Monthly_Day_2.Size = New System.Drawing.Size(74, 27)
        Me.cmb_Monthly_Day_2.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_Day_2, "毎月・何日に起動するかを指定します。")
        '
        'cmb_Monthly_Day_1
        '
        Me.cmb_Monthly_Day_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_Day_1.FormattingEnabled = True
        Me.cmb_Monthly_Day_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_Day_1.Location = New System.Drawing.Point(140, 26)
        Me.cmb_Monthly_Day_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_Day_1.MaxLength = 2
        Me.cmb_Monthly_Day_1.Name = "cmb_Monthly_Day_1"
        Me.cmb_Monthly_Day_1.Size = New System.Drawing.Size(74, 27)
        Me.cmb_Monthly_Day_1.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_Day_1, "毎月・何日に起動するかを指定します。")
        '
        'cmb_Daily_Hour
        '
        Me.cmb_Daily_Hour.ForeColor = System.Drawing.Color.Black
        Me.cmb_Daily_Hour.FormattingEnabled = True
        Me.cmb_Daily_Hour.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Daily_Hour.Location = New System.Drawing.Point(248, 57)
        Me.cmb_Daily_Hour.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Daily_Hour.MaxLength = 2
        Me.cmb_Daily_Hour.Name = "cmb_Daily_Hour"
        Me.cmb_Daily_Hour.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Daily_Hour.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.cmb_Daily_Hour, "「時」を指定します。")
        '
        'rbt_Daily_HourMinutes
        '
        Me.rbt_Daily_HourMinutes.AutoSize = True
        Me.rbt_Daily_HourMinutes.Location = New System.Drawing.Point(154, 59)
        Me.rbt_Daily_HourMinutes.Margin = New System.Windows.Forms.Padding(4)
        Me.rbt_Daily_HourMinutes.Name = "rbt_Daily_HourMinutes"
        Me.rbt_Daily_HourMinutes.Size = New System.Drawing.Size(90, 23)
        Me.rbt_Daily_HourMinutes.TabIndex = 2
        Me.rbt_Daily_HourMinutes.TabStop = True
        Me.rbt_Daily_HourMinutes.Text = "起動時刻"
        Me.ToolTip.SetToolTip(Me.rbt_Daily_HourMinutes, "毎日・特定の時刻に自動起動する場合はここにチェックを入れて、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「時」を指定し" &
        "ます。")
        Me.rbt_Daily_HourMinutes.UseVisualStyleBackColor = True
        '
        'cmb_FileName
        '
        Me.cmb_FileName.AllowDrop = True
        Me.cmb_FileName.BackColor = System.Drawing.Color.Cornsilk
        Me.cmb_FileName.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_FileName.ForeColor = System.Drawing.Color.Black
        Me.cmb_FileName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_FileName.ItemHeight = 20
        Me.cmb_FileName.Location = New System.Drawing.Point(121, 38)
        Me.cmb_FileName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_FileName.Name = "cmb_FileName"
        Me.cmb_FileName.Size = New System.Drawing.Size(768, 28)
        Me.cmb_FileName.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmb_FileName, "ファイル（ソフトの実行ファイル、データファイル、リンク）あるいは URL を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［ファイル参照］ボタンでフ" &
        "ァイルを参照することができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［システムタスク］ボタンで Windows Update などのシステムタスクを選択できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
        "ファイル名のボックスにドラッグ＆ドロップすることもできます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "URL ならコピー＆ペーストしてください。")
        '
        'chk_Daily_YN
        '
        Me.chk_Daily_YN.AutoSize = True
        Me.chk_Daily_YN.Location = New System.Drawing.Point(49, 23)
        Me.chk_Daily_YN.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_Daily_YN.Name = "chk_Daily_YN"
        Me.chk_Daily_YN.Size = New System.Drawing.Size(85, 23)
        Me.chk_Daily_YN.TabIndex = 0
        Me.chk_Daily_YN.Text = "指定する"
        Me.ToolTip.SetToolTip(Me.chk_Daily_YN, "毎日起動する場合はここにチェックを入れて、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Windows 起動時、または起動する時刻を指" &
        "定します。")
        Me.chk_Daily_YN.UseVisualStyleBackColor = True
        '
        'btn_Exec_Test
        '
        Me.btn_Exec_Test.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Exec_Test.Location = New System.Drawing.Point(796, 78)
        Me.btn_Exec_Test.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Exec_Test.Name = "btn_Exec_Test"
        Me.btn_Exec_Test.Size = New System.Drawing.Size(94, 35)
        Me.btn_Exec_Test.TabIndex = 4
        Me.btn_Exec_Test.Text = "起動テスト"
        Me.ToolTip.SetToolTip(Me.btn_Exec_Test, "表示されているソフトウェアが起動できるかテストします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ログには記録されません。")
        Me.btn_Exec_Test.UseVisualStyleBackColor = False
        '
        'btn_Open_SystemTask
        '
        Me.btn_Open_SystemTask.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Open_SystemTask.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_Open_SystemTask.Location = New System.Drawing.Point(14, 75)
        Me.btn_Open_SystemTask.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Open_SystemTask.Name = "btn_Open_SystemTask"
        Me.btn_Open_SystemTask.Size = New System.Drawing.Size(100, 35)
        Me.btn_Open_SystemTask.TabIndex = 1
        Me.btn_Open_SystemTask.Text = "システムタスク"
        Me.ToolTip.SetToolTip(Me.btn_Open_SystemTask, "Windows Update などのシステムタスクを登録できます。")
        Me.btn_Open_SystemTask.UseVisualStyleBackColor = False
        '
        'cmb_SystemTask
        '
        Me.cmb_SystemTask.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_SystemTask.FormattingEnabled = True
        Me.cmb_SystemTask.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_SystemTask.Items.AddRange(New Object() {"Windows Update", "ディスク クリーンアップ", "復元ポイントの作成（システムの保護）", "バックアップと復元"})
        Me.cmb_SystemTask.Location = New System.Drawing.Point(121, 78)
        Me.cmb_SystemTask.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_SystemTask.Name = "cmb_SystemTask"
        Me.cmb_SystemTask.Size = New System.Drawing.Size(262, 28)
        Me.cmb_SystemTask.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.cmb_SystemTask, "システムタスクを選択します。")
        '
        'cmb_Daily_Minutes
        '
        Me.cmb_Daily_Minutes.ForeColor = System.Drawing.Color.Black
        Me.cmb_Daily_Minutes.FormattingEnabled = True
        Me.cmb_Daily_Minutes.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Daily_Minutes.Location = New System.Drawing.Point(341, 57)
        Me.cmb_Daily_Minutes.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Daily_Minutes.MaxLength = 2
        Me.cmb_Daily_Minutes.Name = "cmb_Daily_Minutes"
        Me.cmb_Daily_Minutes.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Daily_Minutes.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.cmb_Daily_Minutes, "「分」を指定します。")
        '
        'txt_Memo
        '
        Me.txt_Memo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt_Memo.Location = New System.Drawing.Point(165, 563)
        Me.txt_Memo.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Memo.Multiline = True
        Me.txt_Memo.Name = "txt_Memo"
        Me.txt_Memo.Size = New System.Drawing.Size(724, 48)
        Me.txt_Memo.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.txt_Memo, "メモを入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スケジュールの説明を入力しておくと、後で役に立つ" &
        "でしょう。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'cmb_Weekly_DOW_3
        '
        Me.cmb_Weekly_DOW_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Weekly_DOW_3.FormattingEnabled = True
        Me.cmb_Weekly_DOW_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Weekly_DOW_3.Location = New System.Drawing.Point(490, 32)
        Me.cmb_Weekly_DOW_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Weekly_DOW_3.MaxLength = 1
        Me.cmb_Weekly_DOW_3.Name = "cmb_Weekly_DOW_3"
        Me.cmb_Weekly_DOW_3.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Weekly_DOW_3.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.cmb_Weekly_DOW_3, "曜日を指定します。")
        '
        'cmb_Weekly_DOW_2
        '
        Me.cmb_Weekly_DOW_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Weekly_DOW_2.FormattingEnabled = True
        Me.cmb_Weekly_DOW_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Weekly_DOW_2.Location = New System.Drawing.Point(269, 32)
        Me.cmb_Weekly_DOW_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Weekly_DOW_2.MaxLength = 1
        Me.cmb_Weekly_DOW_2.Name = "cmb_Weekly_DOW_2"
        Me.cmb_Weekly_DOW_2.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Weekly_DOW_2.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.cmb_Weekly_DOW_2, "曜日を指定します。")
        '
        'cmb_Weekly_DOW_1
        '
        Me.cmb_Weekly_DOW_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Weekly_DOW_1.FormattingEnabled = True
        Me.cmb_Weekly_DOW_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Weekly_DOW_1.Location = New System.Drawing.Point(49, 32)
        Me.cmb_Weekly_DOW_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Weekly_DOW_1.MaxLength = 1
        Me.cmb_Weekly_DOW_1.Name = "cmb_Weekly_DOW_1"
        Me.cmb_Weekly_DOW_1.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Weekly_DOW_1.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.cmb_Weekly_DOW_1, "曜日を指定します。")
        '
        'cmb_Monthly_Week_N_3
        '
        Me.cmb_Monthly_Week_N_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_Week_N_3.FormattingEnabled = True
        Me.cmb_Monthly_Week_N_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_Week_N_3.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5"})
        Me.cmb_Monthly_Week_N_3.Location = New System.Drawing.Point(531, 74)
        Me.cmb_Monthly_Week_N_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_Week_N_3.MaxLength = 1
        Me.cmb_Monthly_Week_N_3.Name = "cmb_Monthly_Week_N_3"
        Me.cmb_Monthly_Week_N_3.Size = New System.Drawing.Size(49, 27)
        Me.cmb_Monthly_Week_N_3.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_Week_N_3, "毎月・第ｎ曜日の「ｎ」に相当する数を指定します。")
        '
        'cmb_Monthly_DOW_3
        '
        Me.cmb_Monthly_DOW_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_DOW_3.FormattingEnabled = True
        Me.cmb_Monthly_DOW_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_DOW_3.Location = New System.Drawing.Point(590, 74)
        Me.cmb_Monthly_DOW_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_DOW_3.MaxLength = 1
        Me.cmb_Monthly_DOW_3.Name = "cmb_Monthly_DOW_3"
        Me.cmb_Monthly_DOW_3.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Monthly_DOW_3.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_DOW_3, "曜日を指定します。")
        '
        'cmb_Monthly_Week_N_2
        '
        Me.cmb_Monthly_Week_N_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_Week_N_2.FormattingEnabled = True
        Me.cmb_Monthly_Week_N_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_Week_N_2.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5"})
        Me.cmb_Monthly_Week_N_2.Location = New System.Drawing.Point(312, 74)
        Me.cmb_Monthly_Week_N_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_Week_N_2.MaxLength = 1
        Me.cmb_Monthly_Week_N_2.Name = "cmb_Monthly_Week_N_2"
        Me.cmb_Monthly_Week_N_2.Size = New System.Drawing.Size(49, 27)
        Me.cmb_Monthly_Week_N_2.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_Week_N_2, "毎月・第ｎ曜日の「ｎ」に相当する数を指定します。")
        '
        'cmb_Monthly_DOW_2
        '
        Me.cmb_Monthly_DOW_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_DOW_2.FormattingEnabled = True
        Me.cmb_Monthly_DOW_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_DOW_2.Location = New System.Drawing.Point(371, 74)
        Me.cmb_Monthly_DOW_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_DOW_2.MaxLength = 1
        Me.cmb_Monthly_DOW_2.Name = "cmb_Monthly_DOW_2"
        Me.cmb_Monthly_DOW_2.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Monthly_DOW_2.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_DOW_2, "曜日を指定します。")
        '
        'cmb_Monthly_Week_N_1
        '
        Me.cmb_Monthly_Week_N_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_Week_N_1.FormattingEnabled = True
        Me.cmb_Monthly_Week_N_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_Week_N_1.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5"})
        Me.cmb_Monthly_Week_N_1.Location = New System.Drawing.Point(94, 74)
        Me.cmb_Monthly_Week_N_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_Week_N_1.MaxLength = 1
        Me.cmb_Monthly_Week_N_1.Name = "cmb_Monthly_Week_N_1"
        Me.cmb_Monthly_Week_N_1.Size = New System.Drawing.Size(49, 27)
        Me.cmb_Monthly_Week_N_1.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_Week_N_1, "毎月・第ｎ曜日の「ｎ」に相当する数を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'cmb_Monthly_DOW_1
        '
        Me.cmb_Monthly_DOW_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Monthly_DOW_1.FormattingEnabled = True
        Me.cmb_Monthly_DOW_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Monthly_DOW_1.Location = New System.Drawing.Point(151, 74)
        Me.cmb_Monthly_DOW_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Monthly_DOW_1.MaxLength = 1
        Me.cmb_Monthly_DOW_1.Name = "cmb_Monthly_DOW_1"
        Me.cmb_Monthly_DOW_1.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Monthly_DOW_1.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.cmb_Monthly_DOW_1, "曜日を指定します。")
        '
        'cmb_Yearly_Day_3
        '
        Me.cmb_Yearly_Day_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Yearly_Day_3.FormattingEnabled = True
        Me.cmb_Yearly_Day_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Yearly_Day_3.Location = New System.Drawing.Point(578, 25)
        Me.cmb_Yearly_Day_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Yearly_Day_3.MaxLength = 2
        Me.cmb_Yearly_Day_3.Name = "cmb_Yearly_Day_3"
        Me.cmb_Yearly_Day_3.Size = New System.Drawing.Size(74, 27)
        Me.cmb_Yearly_Day_3.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.cmb_Yearly_Day_3, "日を指定します。")
        '
        'cmb_Yearly_Day_2
        '
        Me.cmb_Yearly_Day_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Yearly_Day_2.FormattingEnabled = True
        Me.cmb_Yearly_Day_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Yearly_Day_2.Location = New System.Drawing.Point(359, 25)
        Me.cmb_Yearly_Day_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Yearly_Day_2.MaxLength = 2
        Me.cmb_Yearly_Day_2.Name = "cmb_Yearly_Day_2"
        Me.cmb_Yearly_Day_2.Size = New System.Drawing.Size(74, 27)
        Me.cmb_Yearly_Day_2.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.cmb_Yearly_Day_2, "日を指定します。")
        '
        'cmb_Yearly_Day_1
        '
        Me.cmb_Yearly_Day_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Yearly_Day_1.FormattingEnabled = True
        Me.cmb_Yearly_Day_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Yearly_Day_1.Location = New System.Drawing.Point(140, 25)
        Me.cmb_Yearly_Day_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Yearly_Day_1.MaxLength = 2
        Me.cmb_Yearly_Day_1.Name = "cmb_Yearly_Day_1"
        Me.cmb_Yearly_Day_1.Size = New System.Drawing.Size(74, 27)
        Me.cmb_Yearly_Day_1.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.cmb_Yearly_Day_1, "日を指定します。")
        '
        'cmb_Yearly_Month_1
        '
        Me.cmb_Yearly_Month_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Yearly_Month_1.FormattingEnabled = True
        Me.cmb_Yearly_Month_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Yearly_Month_1.Location = New System.Drawing.Point(49, 25)
        Me.cmb_Yearly_Month_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Yearly_Month_1.MaxLength = 2
        Me.cmb_Yearly_Month_1.Name = "cmb_Yearly_Month_1"
        Me.cmb_Yearly_Month_1.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Yearly_Month_1.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.cmb_Yearly_Month_1, "月を指定します。")
        '
        'cmb_Yearly_Month_2
        '
        Me.cmb_Yearly_Month_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Yearly_Month_2.FormattingEnabled = True
        Me.cmb_Yearly_Month_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Yearly_Month_2.Location = New System.Drawing.Point(268, 25)
        Me.cmb_Yearly_Month_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Yearly_Month_2.MaxLength = 2
        Me.cmb_Yearly_Month_2.Name = "cmb_Yearly_Month_2"
        Me.cmb_Yearly_Month_2.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Yearly_Month_2.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmb_Yearly_Month_2, "月を指定します。")
        '
        'cmb_Yearly_Month_3
        '
        Me.cmb_Yearly_Month_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Yearly_Month_3.FormattingEnabled = True
        Me.cmb_Yearly_Month_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Yearly_Month_3.Location = New System.Drawing.Point(486, 26)
        Me.cmb_Yearly_Month_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Yearly_Month_3.MaxLength = 2
        Me.cmb_Yearly_Month_3.Name = "cmb_Yearly_Month_3"
        Me.cmb_Yearly_Month_3.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Yearly_Month_3.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.cmb_Yearly_Month_3, "月を指定します。")
        '
        'nud_Delay_Minutes
        '
        Me.nud_Delay_Minutes.Location = New System.Drawing.Point(65, 11)
        Me.nud_Delay_Minutes.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nud_Delay_Minutes.Name = "nud_Delay_Minutes"
        Me.nud_Delay_Minutes.Size = New System.Drawing.Size(60, 27)
        Me.nud_Delay_Minutes.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.nud_Delay_Minutes, "Windows が起動してからの遅延時間（分）を指定します。")
        '
        'rbt_Daily_WindowsStart
        '
        Me.rbt_Daily_WindowsStart.AutoSize = True
        Me.rbt_Daily_WindowsStart.Location = New System.Drawing.Point(154, 23)
        Me.rbt_Daily_WindowsStart.Margin = New System.Windows.Forms.Padding(4)
        Me.rbt_Daily_WindowsStart.Name = "rbt_Daily_WindowsStart"
        Me.rbt_Daily_WindowsStart.Size = New System.Drawing.Size(202, 23)
        Me.rbt_Daily_WindowsStart.TabIndex = 0
        Me.rbt_Daily_WindowsStart.TabStop = True
        Me.rbt_Daily_WindowsStart.Text = "ログオン時（DalreZa 起動時）"
        Me.ToolTip.SetToolTip(Me.rbt_Daily_WindowsStart, "Windows 起動時（DalreZa 起動時）に自動起動する場合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ここにチェックを入れます。")
        Me.rbt_Daily_WindowsStart.UseVisualStyleBackColor = True
        '
        'cmb_Weekly_Hour_1
        '
        Me.cmb_Weekly_Hour_1.ForeColor = System.Drawing.Color.Black
        Me.cmb_Weekly_Hour_1.FormattingEnabled = True
        Me.cmb_Weekly_Hour_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Weekly_Hour_1.Location = New System.Drawing.Point(152, 32)
        Me.cmb_Weekly_Hour_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Weekly_Hour_1.MaxLength = 2
        Me.cmb_Weekly_Hour_1.Name = "cmb_Weekly_Hour_1"
        Me.cmb_Weekly_Hour_1.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Weekly_Hour_1.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmb_Weekly_Hour_1, "「時」を指定します。")
        '
        'cmb_Weekly_Hour_2
        '
        Me.cmb_Weekly_Hour_2.ForeColor = System.Drawing.Color.Black
        Me.cmb_Weekly_Hour_2.FormattingEnabled = True
        Me.cmb_Weekly_Hour_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Weekly_Hour_2.Location = New System.Drawing.Point(371, 32)
        Me.cmb_Weekly_Hour_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Weekly_Hour_2.MaxLength = 2
        Me.cmb_Weekly_Hour_2.Name = "cmb_Weekly_Hour_2"
        Me.cmb_Weekly_Hour_2.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Weekly_Hour_2.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.cmb_Weekly_Hour_2, "「時」を指定します。")
        '
        'cmb_Weekly_Hour_3
        '
        Me.cmb_Weekly_Hour_3.ForeColor = System.Drawing.Color.Black
        Me.cmb_Weekly_Hour_3.FormattingEnabled = True
        Me.cmb_Weekly_Hour_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_Weekly_Hour_3.Location = New System.Drawing.Point(592, 32)
        Me.cmb_Weekly_Hour_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_Weekly_Hour_3.MaxLength = 2
        Me.cmb_Weekly_Hour_3.Name = "cmb_Weekly_Hour_3"
        Me.cmb_Weekly_Hour_3.Size = New System.Drawing.Size(62, 27)
        Me.cmb_Weekly_Hour_3.TabIndex = 10
        Me.ToolTip.SetToolTip(Me.cmb_Weekly_Hour_3, "「時」を指定します。")
        '
        'OpenFileDialog
        '
        '
        'Timer_Launch
        '
        '
        'MenuStrip
        '
        Me.MenuStrip.AllowDrop = True
        Me.MenuStrip.BackColor = System.Drawing.Color.PaleTurquoise
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_File, Me.Menu_Option, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(902, 28)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'Menu_File
        '
        Me.Menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator6, Me.Menu_Show_Log, Me.Menu_Export_Log, Me.ToolStripSeparator2, Me.Menu_Show_Task})
        Me.Menu_File.Name = "Menu_File"
        Me.Menu_File.Size = New System.Drawing.Size(86, 24)
        Me.Menu_File.Text = "ファイル (&F)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(208, 6)
        '
        'Menu_Show_Log
        '
        Me.Menu_Show_Log.Image = CType(resources.GetObject("Menu_Show_Log.Image"), System.Drawing.Image)
        Me.Menu_Show_Log.Name = "Menu_Show_Log"
        Me.Menu_Show_Log.Size = New System.Drawing.Size(211, 26)
        Me.Menu_Show_Log.Text = "ログ 一覧表示 (&L)"
        Me.Menu_Show_Log.ToolTipText = "ログ（スケジュールの実行結果）を一覧表示します。"
        '
        'Menu_Export_Log
        '
        Me.Menu_Export_Log.Image = CType(resources.GetObject("Menu_Export_Log.Image"), System.Drawing.Image)
        Me.Menu_Export_Log.Name = "Menu_Export_Log"
        Me.Menu_Export_Log.Size = New System.Drawing.Size(211, 26)
        Me.Menu_Export_Log.Text = "ログ エクスポート (&E)"
        Me.Menu_Export_Log.ToolTipText = "ログ（スケジュールの実行結果）をファイルにエクスポートします。"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(208, 6)
        '
        'Menu_Show_Task
        '
        Me.Menu_Show_Task.Image = CType(resources.GetObject("Menu_Show_Task.Image"), System.Drawing.Image)
        Me.Menu_Show_Task.Name = "Menu_Show_Task"
        Me.Menu_Show_Task.Size = New System.Drawing.Size(211, 26)
        Me.Menu_Show_Task.Text = "タスク 一覧表示 (&T)"
        Me.Menu_Show_Task.ToolTipText = "登録されているタスクを一覧表示します。"
        '
        'Menu_Option
        '
        Me.Menu_Option.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Separator____01, Me.Menu_Option_Settings, Me.Separator____02, Me.Menu_Option_License_Order, Me.Menu_Option_License_Regist, Me.Separator____03, Me.Menu_Option_PCInfo})
        Me.Menu_Option.Name = "Menu_Option"
        Me.Menu_Option.Size = New System.Drawing.Size(102, 24)
        Me.Menu_Option.Text = "オプション (&O)"
        '
        'Separator____01
        '
        Me.Separator____01.Name = "Separator____01"
        Me.Separator____01.Size = New System.Drawing.Size(232, 6)
        '
        'Menu_Option_Settings
        '
        Me.Menu_Option_Settings.Image = CType(resources.GetObject("Menu_Option_Settings.Image"), System.Drawing.Image)
        Me.Menu_Option_Settings.Name = "Menu_Option_Settings"
        Me.Menu_Option_Settings.Size = New System.Drawing.Size(235, 26)
        Me.Menu_Option_Settings.Text = "設定 (&S)"
        Me.Menu_Option_Settings.ToolTipText = "DalreZa の設定を行います。"
        '
        'Separator____02
        '
        Me.Separator____02.Name = "Separator____02"
        Me.Separator____02.Size = New System.Drawing.Size(232, 6)
        '
        'Menu_Option_License_Order
        '
        Me.Menu_Option_License_Order.Image = CType(resources.GetObject("Menu_Option_License_Order.Image"), System.Drawing.Image)
        Me.Menu_Option_License_Order.Name = "Menu_Option_License_Order"
        Me.Menu_Option_License_Order.Size = New System.Drawing.Size(235, 26)
        Me.Menu_Option_License_Order.Text = "ライセンス注文メール (&O)"
        Me.Menu_Option_License_Order.ToolTipText = "ライセンス注文フォームを表示します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "制限なくスケジュールを登録するために、ライセンスをご購入ください。"
        '
        'Menu_Option_License_Regist
        '
        Me.Menu_Option_License_Regist.Image = CType(resources.GetObject("Menu_Option_License_Regist.Image"), System.Drawing.Image)
        Me.Menu_Option_License_Regist.Name = "Menu_Option_License_Regist"
        Me.Menu_Option_License_Regist.Size = New System.Drawing.Size(235, 26)
        Me.Menu_Option_License_Regist.Text = "ライセンスキー登録 (&R)"
        Me.Menu_Option_License_Regist.ToolTipText = "ライセンスキーの登録画面を表示します。"
        '
        'Separator____03
        '
        Me.Separator____03.Name = "Separator____03"
        Me.Separator____03.Size = New System.Drawing.Size(232, 6)
        '
        'Menu_Option_PCInfo
        '
        Me.Menu_Option_PCInfo.Image = CType(resources.GetObject("Menu_Option_PCInfo.Image"), System.Drawing.Image)
        Me.Menu_Option_PCInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu_Option_PCInfo.Name = "Menu_Option_PCInfo"
        Me.Menu_Option_PCInfo.Size = New System.Drawing.Size(235, 26)
        Me.Menu_Option_PCInfo.Text = "ＰＣ情報(&I)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator14, Me.Menu_Help_Manual, Me.ToolStripSeparator15, Me.Menu_Help_SendMail, Me.ToolStripSeparator16, Me.Menu_Help_SystemInfo})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(83, 24)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ (&H)"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(217, 6)
        '
        'Menu_Help_Manual
        '
        Me.Menu_Help_Manual.Image = CType(resources.GetObject("Menu_Help_Manual.Image"), System.Drawing.Image)
        Me.Menu_Help_Manual.Name = "Menu_Help_Manual"
        Me.Menu_Help_Manual.Size = New System.Drawing.Size(220, 26)
        Me.Menu_Help_Manual.Text = "操作マニュアル (&H)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(217, 6)
        '
        'Menu_Help_SendMail
        '
        Me.Menu_Help_SendMail.Image = CType(resources.GetObject("Menu_Help_SendMail.Image"), System.Drawing.Image)
        Me.Menu_Help_SendMail.Name = "Menu_Help_SendMail"
        Me.Menu_Help_SendMail.Size = New System.Drawing.Size(220, 26)
        Me.Menu_Help_SendMail.Text = "問い合わせメール (&M)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(217, 6)
        '
        'Menu_Help_SystemInfo
        '
        Me.Menu_Help_SystemInfo.Image = CType(resources.GetObject("Menu_Help_SystemInfo.Image"), System.Drawing.Image)
        Me.Menu_Help_SystemInfo.Name = "Menu_Help_SystemInfo"
        Me.Menu_Help_SystemInfo.Size = New System.Drawing.Size(220, 26)
        Me.Menu_Help_SystemInfo.Text = "システム情報 (&I)"
        '
        'dgv_Task
        '
        Me.dgv_Task.AllowUserToAddRows = False
        Me.dgv_Task.AllowUserToDeleteRows = False
        Me.dgv_Task.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Task.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.task_0, Me.task_1, Me.task_2, Me.task_3, Me.task_4, Me.task_5, Me.task_6, Me.task_7, Me.task_8, Me.task_9, Me.task_10, Me.task_11, Me.task_12, Me.task_13, Me.task_14, Me.task_15, Me.task_16, Me.task_17, Me.task_18, Me.task_19, Me.task_20, Me.task_21, Me.task_22, Me.task_23, Me.task_24, Me.task_25, Me.Task_26, Me.Task_27, Me.Task_28})
        Me.dgv_Task.Location = New System.Drawing.Point(8, 135)
        Me.dgv_Task.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv_Task.Name = "dgv_Task"
        Me.dgv_Task.RowHeadersVisible = False
        Me.dgv_Task.RowHeadersWidth = 51
        Me.dgv_Task.RowTemplate.Height = 21
        Me.dgv_Task.Size = New System.Drawing.Size(106, 96)
        Me.dgv_Task.TabIndex = 10
        '
        'task_0
        '
        Me.task_0.HeaderText = "直近起動日"
        Me.task_0.MinimumWidth = 6
        Me.task_0.Name = "task_0"
        Me.task_0.Width = 125
        '
        'task_1
        '
        Me.task_1.FillWeight = 500.0!
        Me.task_1.HeaderText = "起動対象"
        Me.task_1.MinimumWidth = 6
        Me.task_1.Name = "task_1"
        Me.task_1.Width = 500
        '
        'task_2
        '
        Me.task_2.HeaderText = "メモ"
        Me.task_2.MinimumWidth = 6
        Me.task_2.Name = "task_2"
        Me.task_2.Width = 125
        '
        'task_3
        '
        Me.task_3.FillWeight = 60.0!
        Me.task_3.HeaderText = "毎日_Win起動時"
        Me.task_3.MinimumWidth = 6
        Me.task_3.Name = "task_3"
        Me.task_3.Width = 60
        '
        'task_4
        '
        Me.task_4.HeaderText = "毎日_時"
        Me.task_4.MinimumWidth = 6
        Me.task_4.Name = "task_4"
        Me.task_4.Width = 125
        '
        'task_5
        '
        Me.task_5.HeaderText = "毎日_分"
        Me.task_5.MinimumWidth = 6
        Me.task_5.Name = "task_5"
        Me.task_5.Width = 125
        '
        'task_6
        '
        Me.task_6.HeaderText = "毎週_曜1"
        Me.task_6.MinimumWidth = 6
        Me.task_6.Name = "task_6"
        Me.task_6.Width = 125
        '
        'task_7
        '
        Me.task_7.HeaderText = "毎週_曜2"
        Me.task_7.MinimumWidth = 6
        Me.task_7.Name = "task_7"
        Me.task_7.Width = 125
        '
        'task_8
        '
        Me.task_8.HeaderText = "毎週_曜3"
        Me.task_8.MinimumWidth = 6
        Me.task_8.Name = "task_8"
        Me.task_8.Width = 125
        '
        'task_9
        '
        Me.task_9.FillWeight = 40.0!
        Me.task_9.HeaderText = "毎月_日1"
        Me.task_9.MinimumWidth = 6
        Me.task_9.Name = "task_9"
        Me.task_9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_9.Width = 40
        '
        'task_10
        '
        Me.task_10.FillWeight = 40.0!
        Me.task_10.HeaderText = "毎月_日2"
        Me.task_10.MinimumWidth = 6
        Me.task_10.Name = "task_10"
        Me.task_10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_10.Width = 40
        '
        'task_11
        '
        Me.task_11.HeaderText = "毎月_日3"
        Me.task_11.MinimumWidth = 6
        Me.task_11.Name = "task_11"
        Me.task_11.Width = 125
        '
        'task_12
        '
        Me.task_12.FillWeight = 40.0!
        Me.task_12.HeaderText = "毎月_第ｎ"
        Me.task_12.MinimumWidth = 6
        Me.task_12.Name = "task_12"
        Me.task_12.Width = 40
        '
        'task_13
        '
        Me.task_13.FillWeight = 40.0!
        Me.task_13.HeaderText = "毎月_第ｎ"
        Me.task_13.MinimumWidth = 6
        Me.task_13.Name = "task_13"
        Me.task_13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.task_13.Width = 40
        '
        'task_14
        '
        Me.task_14.FillWeight = 40.0!
        Me.task_14.HeaderText = "毎月_第ｎ"
        Me.task_14.MinimumWidth = 6
        Me.task_14.Name = "task_14"
        Me.task_14.Width = 40
        '
        'task_15
        '
        Me.task_15.FillWeight = 40.0!
        Me.task_15.HeaderText = "毎月_曜日1"
        Me.task_15.MinimumWidth = 6
        Me.task_15.Name = "task_15"
        Me.task_15.Width = 40
        '
        'task_16
        '
        Me.task_16.FillWeight = 40.0!
        Me.task_16.HeaderText = "毎月_曜日2"
        Me.task_16.MinimumWidth = 6
        Me.task_16.Name = "task_16"
        Me.task_16.Width = 40
        '
        'task_17
        '
        Me.task_17.FillWeight = 40.0!
        Me.task_17.HeaderText = "毎月_曜日3"
        Me.task_17.MinimumWidth = 6
        Me.task_17.Name = "task_17"
        Me.task_17.Width = 40
        '
        'task_18
        '
        Me.task_18.HeaderText = "毎年_月1"
        Me.task_18.MinimumWidth = 6
        Me.task_18.Name = "task_18"
        Me.task_18.Width = 125
        '
        'task_19
        '
        Me.task_19.HeaderText = "毎年_日1"
        Me.task_19.MinimumWidth = 6
        Me.task_19.Name = "task_19"
        Me.task_19.Width = 125
        '
        'task_20
        '
        Me.task_20.HeaderText = "毎年_月2"
        Me.task_20.MinimumWidth = 6
        Me.task_20.Name = "task_20"
        Me.task_20.Width = 125
        '
        'task_21
        '
        Me.task_21.HeaderText = "毎年_日2"
        Me.task_21.MinimumWidth = 6
        Me.task_21.Name = "task_21"
        Me.task_21.Width = 125
        '
        'task_22
        '
        Me.task_22.HeaderText = "毎年_月3"
        Me.task_22.MinimumWidth = 6
        Me.task_22.Name = "task_22"
        Me.task_22.Width = 125
        '
        'task_23
        '
        Me.task_23.HeaderText = "毎年_日3"
        Me.task_23.MinimumWidth = 6
        Me.task_23.Name = "task_23"
        Me.task_23.Width = 125
        '
        'task_24
        '
        Me.task_24.HeaderText = "遅延時間"
        Me.task_24.MinimumWidth = 6
        Me.task_24.Name = "task_24"
        Me.task_24.Width = 125
        '
        'task_25
        '
        Me.task_25.HeaderText = "復帰後起動"
        Me.task_25.MinimumWidth = 6
        Me.task_25.Name = "task_25"
        Me.task_25.Width = 125
        '
        'Task_26
        '
        Me.Task_26.HeaderText = "毎週_曜日_時1"
        Me.Task_26.MinimumWidth = 6
        Me.Task_26.Name = "Task_26"
        Me.Task_26.Width = 125
        '
        'Task_27
        '
        Me.Task_27.HeaderText = "毎週_曜日_時2"
        Me.Task_27.MinimumWidth = 6
        Me.Task_27.Name = "Task_27"
        Me.Task_27.Width = 125
        '
        'Task_28
        '
        Me.Task_28.HeaderText = "毎週_曜日_時3"
        Me.Task_28.MinimumWidth = 6
        Me.Task_28.Name = "Task_28"
        Me.Task_28.Width = 125
        '
        'dgv_Log
        '
        Me.dgv_Log.AllowUserToAddRows = False
        Me.dgv_Log.AllowUserToDeleteRows = False
        Me.dgv_Log.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Log.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Log_Object, Me.memo, Me.Date_Time, Me.Result})
        Me.dgv_Log.Location = New System.Drawing.Point(8, 252)
        Me.dgv_Log.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv_Log.Name = "dgv_Log"
        Me.dgv_Log.ReadOnly = True
        Me.dgv_Log.RowHeadersVisible = False
        Me.dgv_Log.RowHeadersWidth = 51
        Me.dgv_Log.RowTemplate.Height = 21
        Me.dgv_Log.Size = New System.Drawing.Size(106, 99)
        Me.dgv_Log.TabIndex = 2
        '
        'Log_Object
        '
        Me.Log_Object.FillWeight = 200.0!
        Me.Log_Object.HeaderText = "起動対象"
        Me.Log_Object.MinimumWidth = 6
        Me.Log_Object.Name = "Log_Object"
        Me.Log_Object.ReadOnly = True
        Me.Log_Object.Width = 200
        '
        'memo
        '
        Me.memo.HeaderText = "メモ"
        Me.memo.MinimumWidth = 6
        Me.memo.Name = "memo"
        Me.memo.ReadOnly = True
        Me.memo.Width = 125
        '
        'Date_Time
        '
        Me.Date_Time.HeaderText = "起動日時"
        Me.Date_Time.MinimumWidth = 6
        Me.Date_Time.Name = "Date_Time"
        Me.Date_Time.ReadOnly = True
        Me.Date_Time.Width = 125
        '
        'Result
        '
        Me.Result.FillWeight = 60.0!
        Me.Result.HeaderText = "結果"
        Me.Result.MinimumWidth = 6
        Me.Result.Name = "Result"
        Me.Result.ReadOnly = True
        Me.Result.Width = 60
        '
        'grp_Schedule_Items
        '
        Me.grp_Schedule_Items.BackColor = System.Drawing.Color.Gainsboro
        Me.grp_Schedule_Items.Controls.Add(Me.grp_Weekly)
        Me.grp_Schedule_Items.Controls.Add(Me.grp_Daily)
        Me.grp_Schedule_Items.Controls.Add(Me.grp_Yearly)
        Me.grp_Schedule_Items.Controls.Add(Me.grp_Monthly)
        Me.grp_Schedule_Items.Location = New System.Drawing.Point(121, 118)
        Me.grp_Schedule_Items.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_Schedule_Items.Name = "grp_Schedule_Items"
        Me.grp_Schedule_Items.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_Schedule_Items.Size = New System.Drawing.Size(769, 435)
        Me.grp_Schedule_Items.TabIndex = 5
        Me.grp_Schedule_Items.TabStop = False
        Me.grp_Schedule_Items.Text = "スケジュール：起動タイミング"
        '
        'grp_Weekly
        '
        Me.grp_Weekly.BackColor = System.Drawing.Color.White
        Me.grp_Weekly.Controls.Add(Me.cmb_Weekly_Hour_3)
        Me.grp_Weekly.Controls.Add(Me.Label25)
        Me.grp_Weekly.Controls.Add(Me.cmb_Weekly_Hour_2)
        Me.grp_Weekly.Controls.Add(Me.Label24)
        Me.grp_Weekly.Controls.Add(Me.cmb_Weekly_Hour_1)
        Me.grp_Weekly.Controls.Add(Me.Label23)
        Me.grp_Weekly.Controls.Add(Me.cmb_Weekly_DOW_3)
        Me.grp_Weekly.Controls.Add(Me.cmb_Weekly_DOW_2)
        Me.grp_Weekly.Controls.Add(Me.cmb_Weekly_DOW_1)
        Me.grp_Weekly.Controls.Add(Me.Label14)
        Me.grp_Weekly.Controls.Add(Me.Label15)
        Me.grp_Weekly.Controls.Add(Me.Label16)
        Me.grp_Weekly.Location = New System.Drawing.Point(20, 154)
        Me.grp_Weekly.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_Weekly.Name = "grp_Weekly"
        Me.grp_Weekly.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_Weekly.Size = New System.Drawing.Size(731, 70)
        Me.grp_Weekly.TabIndex = 1
        Me.grp_Weekly.TabStop = False
        Me.grp_Weekly.Text = "毎週：曜日（+時刻）指定　--　曜日だけの指定は可能、時刻だけの指定は不可"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(656, 36)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 19)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "時"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(435, 36)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 19)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "時"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(216, 36)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 19)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "時"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(553, 36)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 19)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "曜日"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(333, 36)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 19)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "曜日"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(113, 36)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 19)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "曜日"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_Daily
        '
        Me.grp_Daily.BackColor = System.Drawing.Color.White
        Me.grp_Daily.Controls.Add(Me.pnl_WindowsStart_Option)
        Me.grp_Daily.Controls.Add(Me.cmb_Daily_Minutes)
        Me.grp_Daily.Controls.Add(Me.cmb_Daily_Hour)
        Me.grp_Daily.Controls.Add(Me.lbl_Launch_after_FixedTime)
        Me.grp_Daily.Controls.Add(Me.chk_Daily_YN)
        Me.grp_Daily.Controls.Add(Me.rbt_Daily_HourMinutes)
        Me.grp_Daily.Controls.Add(Me.rbt_Daily_WindowsStart)
        Me.grp_Daily.Controls.Add(Me.Label1)
        Me.grp_Daily.Controls.Add(Me.Label11)
        Me.grp_Daily.Controls.Add(Me.ShapeContainer3)
        Me.grp_Daily.Location = New System.Drawing.Point(20, 27)
        Me.grp_Daily.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_Daily.Name = "grp_Daily"
        Me.grp_Daily.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_Daily.Size = New System.Drawing.Size(731, 115)
        Me.grp_Daily.TabIndex = 0
        Me.grp_Daily.TabStop = False
        Me.grp_Daily.Text = "毎日"
        '
        'pnl_WindowsStart_Option
        '
        Me.pnl_WindowsStart_Option.Controls.Add(Me.chk_Launch_AfterResume)
        Me.pnl_WindowsStart_Option.Controls.Add(Me.nud_Delay_Minutes)
        Me.pnl_WindowsStart_Option.Controls.Add(Me.lbl_Delay_Minutes)
        Me.pnl_WindowsStart_Option.Location = New System.Drawing.Point(491, 19)
        Me.pnl_WindowsStart_Option.Name = "pnl_WindowsStart_Option"
        Me.pnl_WindowsStart_Option.Size = New System.Drawing.Size(219, 87)
        Me.pnl_WindowsStart_Option.TabIndex = 11
        '
        'chk_Launch_AfterResume
        '
        Me.chk_Launch_AfterResume.AutoSize = True
        Me.chk_Launch_AfterResume.Location = New System.Drawing.Point(22, 53)
        Me.chk_Launch_AfterResume.Name = "chk_Launch_AfterResume"
        Me.chk_Launch_AfterResume.Size = New System.Drawing.Size(184, 23)
        Me.chk_Launch_AfterResume.TabIndex = 10
        Me.chk_Launch_AfterResume.Text = "スリープ復帰時も起動する"
        Me.chk_Launch_AfterResume.UseVisualStyleBackColor = True
        '
        'lbl_Delay_Minutes
        '
        Me.lbl_Delay_Minutes.AutoSize = True
        Me.lbl_Delay_Minutes.Location = New System.Drawing.Point(18, 15)
        Me.lbl_Delay_Minutes.Name = "lbl_Delay_Minutes"
        Me.lbl_Delay_Minutes.Size = New System.Drawing.Size(149, 19)
        Me.lbl_Delay_Minutes.TabIndex = 9
        Me.lbl_Delay_Minutes.Text = "遅延　　　　　　　　分後"
        '
        'lbl_Launch_after_FixedTime
        '
        Me.lbl_Launch_after_FixedTime.AutoSize = True
        Me.lbl_Launch_after_FixedTime.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Launch_after_FixedTime.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Launch_after_FixedTime.Location = New System.Drawing.Point(238, 90)
        Me.lbl_Launch_after_FixedTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Launch_after_FixedTime.Name = "lbl_Launch_after_FixedTime"
        Me.lbl_Launch_after_FixedTime.Size = New System.Drawing.Size(205, 18)
        Me.lbl_Launch_after_FixedTime.TabIndex = 8
        Me.lbl_Launch_after_FixedTime.Text = "lbl_Launch_after_FixedTime"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(409, 61)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "分"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(315, 61)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 19)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "時"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(4, 24)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LShape_WindowStart})
        Me.ShapeContainer3.Size = New System.Drawing.Size(723, 87)
        Me.ShapeContainer3.TabIndex = 12
        Me.ShapeContainer3.TabStop = False
        '
        'LShape_WindowStart
        '
        Me.LShape_WindowStart.BorderColor = System.Drawing.Color.DimGray
        Me.LShape_WindowStart.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LShape_WindowStart.Name = "LShape_WindowStart"
        Me.LShape_WindowStart.X1 = 360
        Me.LShape_WindowStart.X2 = 486
        Me.LShape_WindowStart.Y1 = 12
        Me.LShape_WindowStart.Y2 = 12
        '
        'grp_Yearly
        '
        Me.grp_Yearly.BackColor = System.Drawing.Color.White
        Me.grp_Yearly.Controls.Add(Me.cmb_Yearly_Month_3)
        Me.grp_Yearly.Controls.Add(Me.cmb_Yearly_Month_2)
        Me.grp_Yearly.Controls.Add(Me.cmb_Yearly_Month_1)
        Me.grp_Yearly.Controls.Add(Me.cmb_Yearly_Day_3)
        Me.grp_Yearly.Controls.Add(Me.cmb_Yearly_Day_2)
        Me.grp_Yearly.Controls.Add(Me.cmb_Yearly_Day_1)
        Me.grp_Yearly.Controls.Add(Me.Label22)
        Me.grp_Yearly.Controls.Add(Me.Label21)
        Me.grp_Yearly.Controls.Add(Me.Label20)
        Me.grp_Yearly.Controls.Add(Me.Label17)
        Me.grp_Yearly.Controls.Add(Me.Label18)
        Me.grp_Yearly.Controls.Add(Me.Label19)
        Me.grp_Yearly.Location = New System.Drawing.Point(20, 361)
        Me.grp_Yearly.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_Yearly.Name = "grp_Yearly"
        Me.grp_Yearly.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_Yearly.Size = New System.Drawing.Size(731, 62)
        Me.grp_Yearly.TabIndex = 3
        Me.grp_Yearly.TabStop = False
        Me.grp_Yearly.Text = "毎年：月日 指定"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(552, 30)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 19)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "月"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(334, 30)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 19)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "月"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(115, 30)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 19)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "月"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(656, 30)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 19)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "日"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(438, 30)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 19)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "日"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(219, 30)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 19)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "日"
        '
        'grp_Monthly
        '
        Me.grp_Monthly.BackColor = System.Drawing.Color.White
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_Week_N_3)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_DOW_3)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_Week_N_2)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_DOW_2)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_Week_N_1)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_DOW_1)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_Day_3)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_Day_2)
        Me.grp_Monthly.Controls.Add(Me.cmb_Monthly_Day_1)
        Me.grp_Monthly.Controls.Add(Me.Label6)
        Me.grp_Monthly.Controls.Add(Me.Label7)
        Me.grp_Monthly.Controls.Add(Me.Label4)
        Me.grp_Monthly.Controls.Add(Me.Label5)
        Me.grp_Monthly.Controls.Add(Me.Label3)
        Me.grp_Monthly.Controls.Add(Me.Label2)
        Me.grp_Monthly.Controls.Add(Me.Label10)
        Me.grp_Monthly.Controls.Add(Me.Label9)
        Me.grp_Monthly.Controls.Add(Me.Label8)
        Me.grp_Monthly.Controls.Add(Me.ShapeContainer1)
        Me.grp_Monthly.Location = New System.Drawing.Point(20, 236)
        Me.grp_Monthly.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_Monthly.Name = "grp_Monthly"
        Me.grp_Monthly.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_Monthly.Size = New System.Drawing.Size(731, 112)
        Me.grp_Monthly.TabIndex = 2
        Me.grp_Monthly.TabStop = False
        Me.grp_Monthly.Text = "毎月：日／曜日 指定"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(656, 79)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 19)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "曜日"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(505, 79)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 19)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "第"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(438, 79)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 19)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "曜日"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 79)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 19)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "第"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(218, 79)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 19)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "曜日"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 79)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 19)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "第"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(656, 31)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 19)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "日"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(438, 31)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 19)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "日"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(219, 31)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 19)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "日"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(4, 24)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(723, 84)
        Me.ShapeContainer1.TabIndex = 40
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Silver
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 70
        Me.LineShape1.X2 = 690
        Me.LineShape1.Y1 = 39
        Me.LineShape1.Y2 = 39
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(396, 615)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(492, 36)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "メモ欄は入力時に [改行] できますが、DalreZa 終了時に［改行］コードは除去されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "次回 DalreZa 起動時に [改行]" &
    " コードは無くなっています。"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(130, 565)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 19)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "メモ"
        '
        'lbl_Check_Interval
        '
        Me.lbl_Check_Interval.AutoSize = True
        Me.lbl_Check_Interval.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Check_Interval.Location = New System.Drawing.Point(358, 663)
        Me.lbl_Check_Interval.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Check_Interval.Name = "lbl_Check_Interval"
        Me.lbl_Check_Interval.Size = New System.Drawing.Size(145, 19)
        Me.lbl_Check_Interval.TabIndex = 7
        Me.lbl_Check_Interval.Text = "lbl_Check_Interval"
        '
        'lbl_Msg_Header
        '
        Me.lbl_Msg_Header.AutoSize = True
        Me.lbl_Msg_Header.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_Msg_Header.Location = New System.Drawing.Point(121, 17)
        Me.lbl_Msg_Header.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Msg_Header.Name = "lbl_Msg_Header"
        Me.lbl_Msg_Header.Size = New System.Drawing.Size(390, 19)
        Me.lbl_Msg_Header.TabIndex = 4
        Me.lbl_Msg_Header.Text = "自動的に起動するソフトウェア／データファイル／リンク／URL など"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "DalreZa"
        '
        'NotifyIcon_ContextMenu
        '
        Me.NotifyIcon_ContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.NotifyIcon_ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenu_Show_Dalreza, Me.ToolStripSeparator12, Me.ContextMenu_Exit_Dalreza})
        Me.NotifyIcon_ContextMenu.Name = "ContextMenuStrip1"
        Me.NotifyIcon_ContextMenu.Size = New System.Drawing.Size(180, 62)
        '
        'ContextMenu_Show_Dalreza
        '
        Me.ContextMenu_Show_Dalreza.Image = CType(resources.GetObject("ContextMenu_Show_Dalreza.Image"), System.Drawing.Image)
        Me.ContextMenu_Show_Dalreza.Name = "ContextMenu_Show_Dalreza"
        Me.ContextMenu_Show_Dalreza.Size = New System.Drawing.Size(179, 26)
        Me.ContextMenu_Show_Dalreza.Text = "DalreZa を表示する"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(176, 6)
        '
        'ContextMenu_Exit_Dalreza
        '
        Me.ContextMenu_Exit_Dalreza.Image = CType(resources.GetObject("ContextMenu_Exit_Dalreza.Image"), System.Drawing.Image)
        Me.ContextMenu_Exit_Dalreza.Name = "ContextMenu_Exit_Dalreza"
        Me.ContextMenu_Exit_Dalreza.Size = New System.Drawing.Size(179, 26)
        Me.ContextMenu_Exit_Dalreza.Text = "DalreZa を終了する"
        '
        'lbl_Task_Count
        '
        Me.lbl_Task_Count.AutoSize = True
        Me.lbl_Task_Count.ForeColor = System.Drawing.Color.Red
        Me.lbl_Task_Count.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbl_Task_Count.Location = New System.Drawing.Point(795, 12)
        Me.lbl_Task_Count.Margin = New System.Windows.Forms.Padding(4, 0, 4, 2)
        Me.lbl_Task_Count.Name = "lbl_Task_Count"
        Me.lbl_Task_Count.Size = New System.Drawing.Size(88, 19)
        Me.lbl_Task_Count.TabIndex = 15
        Me.lbl_Task_Count.Text = "登録 xxx 件"
        Me.lbl_Task_Count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Msg_Middle
        '
        Me.lbl_Msg_Middle.AutoSize = True
        Me.lbl_Msg_Middle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Msg_Middle.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Msg_Middle.Location = New System.Drawing.Point(390, 83)
        Me.lbl_Msg_Middle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Msg_Middle.Name = "lbl_Msg_Middle"
        Me.lbl_Msg_Middle.Size = New System.Drawing.Size(119, 19)
        Me.lbl_Msg_Middle.TabIndex = 16
        Me.lbl_Msg_Middle.Text = "lbl_Msg_Middle"
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStrip_Menu_Zoom, Me.lbl_StripStatus_Zoom})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 773)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(902, 30)
        Me.StatusStrip.TabIndex = 2
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'StatusStrip_Menu_Zoom
        '
        Me.StatusStrip_Menu_Zoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StatusStrip_Menu_Zoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusStrip_Zoom_ON, Me.StatusStrip_Zoom_OFF})
        Me.StatusStrip_Menu_Zoom.Image = CType(resources.GetObject("StatusStrip_Menu_Zoom.Image"), System.Drawing.Image)
        Me.StatusStrip_Menu_Zoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StatusStrip_Menu_Zoom.Name = "StatusStrip_Menu_Zoom"
        Me.StatusStrip_Menu_Zoom.Size = New System.Drawing.Size(34, 28)
        Me.StatusStrip_Menu_Zoom.Text = "ズーム ON/OFF"
        Me.StatusStrip_Menu_Zoom.ToolTipText = "ズーム ON/OFF を切り替えます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ズームを ON にすると、ウィンドウのサイズを変更" &
    "できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ウィンドウのサイズに合わせて文字のサイズも変わります。"
        '
        'StatusStrip_Zoom_ON
        '
        Me.StatusStrip_Zoom_ON.BackColor = System.Drawing.Color.OrangeRed
        Me.StatusStrip_Zoom_ON.Image = CType(resources.GetObject("StatusStrip_Zoom_ON.Image"), System.Drawing.Image)
        Me.StatusStrip_Zoom_ON.Name = "StatusStrip_Zoom_ON"
        Me.StatusStrip_Zoom_ON.Size = New System.Drawing.Size(155, 26)
        Me.StatusStrip_Zoom_ON.Text = "ズーム ON"
        Me.StatusStrip_Zoom_ON.ToolTipText = "ズームを ON にします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ON にすると DalreZa のウィンドウサイズが変更可能になり、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ウィンドウ" &
    "サイズに応じて文字などのサイズも変わります。"
        '
        'StatusStrip_Zoom_OFF
        '
        Me.StatusStrip_Zoom_OFF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.StatusStrip_Zoom_OFF.Image = CType(resources.GetObject("StatusStrip_Zoom_OFF.Image"), System.Drawing.Image)
        Me.StatusStrip_Zoom_OFF.Name = "StatusStrip_Zoom_OFF"
        Me.StatusStrip_Zoom_OFF.Size = New System.Drawing.Size(155, 26)
        Me.StatusStrip_Zoom_OFF.Text = "ズーム OFF"
        Me.StatusStrip_Zoom_OFF.ToolTipText = "ズームを OFF にします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OFF にすると DalreZa のウィンドウサイズが固定化されま" &
    "す。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（ウィンドウサイズの変更はできません）"
        '
        'lbl_StripStatus_Zoom
        '
        Me.lbl_StripStatus_Zoom.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_StripStatus_Zoom.ForeColor = System.Drawing.Color.Blue
        Me.lbl_StripStatus_Zoom.Name = "lbl_StripStatus_Zoom"
        Me.lbl_StripStatus_Zoom.Size = New System.Drawing.Size(100, 24)
        Me.lbl_StripStatus_Zoom.Text = "ズーム ON/OFF"
        Me.lbl_StripStatus_Zoom.ToolTipText = "このウィンドウがズーム可能かどうかを示しています。"
        '
        'pnl_Main
        '
        Me.pnl_Main.AllowDrop = True
        Me.pnl_Main.BackColor = System.Drawing.Color.White
        Me.pnl_Main.Controls.Add(Me.pct_DalreZa)
        Me.pnl_Main.Controls.Add(Me.lbl_Task_Count)
        Me.pnl_Main.Controls.Add(Me.lbl_Current_Power_Status)
        Me.pnl_Main.Controls.Add(Me.Label13)
        Me.pnl_Main.Controls.Add(Me.lbl_Setting_Contents)
        Me.pnl_Main.Controls.Add(Me.Label12)
        Me.pnl_Main.Controls.Add(Me.lbl_Lamp)
        Me.pnl_Main.Controls.Add(Me.txt_Memo)
        Me.pnl_Main.Controls.Add(Me.lbl_Now)
        Me.pnl_Main.Controls.Add(Me.lbl_Check_Interval)
        Me.pnl_Main.Controls.Add(Me.grp_Schedule_Items)
        Me.pnl_Main.Controls.Add(Me.cmb_FileName)
        Me.pnl_Main.Controls.Add(Me.btn_Save_Task)
        Me.pnl_Main.Controls.Add(Me.cmb_SystemTask)
        Me.pnl_Main.Controls.Add(Me.btn_Delete_Task)
        Me.pnl_Main.Controls.Add(Me.dgv_Task)
        Me.pnl_Main.Controls.Add(Me.btn_Open_SystemTask)
        Me.pnl_Main.Controls.Add(Me.dgv_Log)
        Me.pnl_Main.Controls.Add(Me.lbl_Msg_Middle)
        Me.pnl_Main.Controls.Add(Me.btn_Open_File)
        Me.pnl_Main.Controls.Add(Me.btn_Exec_Test)
        Me.pnl_Main.Controls.Add(Me.lbl_Msg_Header)
        Me.pnl_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Main.Location = New System.Drawing.Point(0, 28)
        Me.pnl_Main.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Main.Name = "pnl_Main"
        Me.pnl_Main.Size = New System.Drawing.Size(902, 745)
        Me.pnl_Main.TabIndex = 0
        '
        'pct_DalreZa
        '
        Me.pct_DalreZa.BackColor = System.Drawing.Color.Transparent
        Me.pct_DalreZa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_DalreZa.Location = New System.Drawing.Point(36, 380)
        Me.pct_DalreZa.Margin = New System.Windows.Forms.Padding(4)
        Me.pct_DalreZa.Name = "pct_DalreZa"
        Me.pct_DalreZa.Size = New System.Drawing.Size(48, 48)
        Me.pct_DalreZa.TabIndex = 9
        Me.pct_DalreZa.TabStop = False
        '
        'lbl_Current_Power_Status
        '
        Me.lbl_Current_Power_Status.AutoSize = True
        Me.lbl_Current_Power_Status.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Current_Power_Status.Location = New System.Drawing.Point(119, 692)
        Me.lbl_Current_Power_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Current_Power_Status.Name = "lbl_Current_Power_Status"
        Me.lbl_Current_Power_Status.Size = New System.Drawing.Size(200, 19)
        Me.lbl_Current_Power_Status.TabIndex = 22
        Me.lbl_Current_Power_Status.Text = "lbl_Current_Power_Status"
        '
        'lbl_Setting_Contents
        '
        Me.lbl_Setting_Contents.AutoSize = True
        Me.lbl_Setting_Contents.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Setting_Contents.Location = New System.Drawing.Point(119, 716)
        Me.lbl_Setting_Contents.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Setting_Contents.Name = "lbl_Setting_Contents"
        Me.lbl_Setting_Contents.Size = New System.Drawing.Size(162, 19)
        Me.lbl_Setting_Contents.TabIndex = 21
        Me.lbl_Setting_Contents.Text = "lbl_Setting_Contents"
        '
        'lbl_Lamp
        '
        Me.lbl_Lamp.AutoSize = True
        Me.lbl_Lamp.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Lamp.Location = New System.Drawing.Point(95, 663)
        Me.lbl_Lamp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Lamp.Name = "lbl_Lamp"
        Me.lbl_Lamp.Size = New System.Drawing.Size(24, 19)
        Me.lbl_Lamp.TabIndex = 20
        Me.lbl_Lamp.Text = "●"
        '
        'lbl_Now
        '
        Me.lbl_Now.AutoSize = True
        Me.lbl_Now.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Now.Location = New System.Drawing.Point(119, 663)
        Me.lbl_Now.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Now.Name = "lbl_Now"
        Me.lbl_Now.Size = New System.Drawing.Size(238, 19)
        Me.lbl_Now.TabIndex = 19
        Me.lbl_Now.Text = "2015年12月45日 (金） 23:56.99"
        '
        'Timer_SystemDate
        '
        '
        'Timer_Now
        '
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(902, 803)
        Me.ShapeContainer2.TabIndex = 3
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(652, -11)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(75, 23)
        '
        'frm_Main
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(902, 803)
        Me.Controls.Add(Me.pnl_Main)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.ShapeContainer2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(920, 850)
        Me.Name = "frm_Main"
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalreZa"
        CType(Me.nud_Delay_Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.dgv_Task, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Log, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Schedule_Items.ResumeLayout(False)
        Me.grp_Weekly.ResumeLayout(False)
        Me.grp_Weekly.PerformLayout()
        Me.grp_Daily.ResumeLayout(False)
        Me.grp_Daily.PerformLayout()
        Me.pnl_WindowsStart_Option.ResumeLayout(False)
        Me.pnl_WindowsStart_Option.PerformLayout()
        Me.grp_Yearly.ResumeLayout(False)
        Me.grp_Yearly.PerformLayout()
        Me.grp_Monthly.ResumeLayout(False)
        Me.grp_Monthly.PerformLayout()
        Me.NotifyIcon_ContextMenu.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.pnl_Main.ResumeLayout(False)
        Me.pnl_Main.PerformLayout()
        CType(Me.pct_DalreZa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

#End Region


    End Sub
End Class
