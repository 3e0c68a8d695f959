<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Settings
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp_Launch = New System.Windows.Forms.GroupBox()
        Me.lbl_Check_Interval = New System.Windows.Forms.Label()
        Me.cmb_Check_Interval = New System.Windows.Forms.ComboBox()
        Me.lbl_Seconds = New System.Windows.Forms.Label()
        Me.chk_Launch_after_FixedTime = New System.Windows.Forms.CheckBox()
        Me.chk_Launch_by_Battery = New System.Windows.Forms.CheckBox()
        Me.lbl_Battery_Threshold = New System.Windows.Forms.Label()
        Me.cmb_Battery_Threshold = New System.Windows.Forms.ComboBox()
        Me.grp_Log = New System.Windows.Forms.GroupBox()
        Me.chk_Is_Write_Log_DalreZa = New System.Windows.Forms.CheckBox()
        Me.chk_Is_Write_Log_PowerMode = New System.Windows.Forms.CheckBox()
        Me.grp_Power = New System.Windows.Forms.GroupBox()
        Me.pct_AC_Status = New System.Windows.Forms.PictureBox()
        Me.pct_BatteryLife = New System.Windows.Forms.PictureBox()
        Me.pct_BatteryCharging = New System.Windows.Forms.PictureBox()
        Me.lbl_Power_Information = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.grp_Launch.SuspendLayout()
        Me.grp_Log.SuspendLayout()
        Me.grp_Power.SuspendLayout()
        CType(Me.pct_AC_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pct_BatteryLife, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pct_BatteryCharging, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp_Launch
        '
        Me.grp_Launch.Controls.Add(Me.lbl_Check_Interval)
        Me.grp_Launch.Controls.Add(Me.cmb_Check_Interval)
        Me.grp_Launch.Controls.Add(Me.lbl_Seconds)
        Me.grp_Launch.Controls.Add(Me.chk_Launch_after_FixedTime)
        Me.grp_Launch.Controls.Add(Me.chk_Launch_by_Battery)
        Me.grp_Launch.Controls.Add(Me.lbl_Battery_Threshold)
        Me.grp_Launch.Controls.Add(Me.cmb_Battery_Threshold)
        Me.grp_Launch.Location = New System.Drawing.Point(12, 12)
        Me.grp_Launch.Name = "grp_Launch"
        Me.grp_Launch.Size = New System.Drawing.Size(460, 150)
        Me.grp_Launch.TabIndex = 0
        Me.grp_Launch.TabStop = False
        Me.grp_Launch.Text = "自動起動"
        '
        'lbl_Check_Interval
        '
        Me.lbl_Check_Interval.AutoSize = True
        Me.lbl_Check_Interval.Location = New System.Drawing.Point(16, 30)
        Me.lbl_Check_Interval.Name = "lbl_Check_Interval"
        Me.lbl_Check_Interval.Text = "チェック間隔"
        '
        'cmb_Check_Interval
        '
        Me.cmb_Check_Interval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Check_Interval.Items.AddRange(New Object() {"10", "20", "30", "60"})
        Me.cmb_Check_Interval.Location = New System.Drawing.Point(130, 26)
        Me.cmb_Check_Interval.Name = "cmb_Check_Interval"
        Me.cmb_Check_Interval.Size = New System.Drawing.Size(70, 23)
        Me.cmb_Check_Interval.TabIndex = 1
        '
        'lbl_Seconds
        '
        Me.lbl_Seconds.AutoSize = True
        Me.lbl_Seconds.Location = New System.Drawing.Point(206, 30)
        Me.lbl_Seconds.Name = "lbl_Seconds"
        Me.lbl_Seconds.Text = "秒"
        '
        'chk_Launch_after_FixedTime
        '
        Me.chk_Launch_after_FixedTime.AutoSize = True
        Me.chk_Launch_after_FixedTime.Location = New System.Drawing.Point(16, 60)
        Me.chk_Launch_after_FixedTime.Name = "chk_Launch_after_FixedTime"
        Me.chk_Launch_after_FixedTime.TabIndex = 2
        Me.chk_Launch_after_FixedTime.Text = "[毎日] 起動時刻を過ぎていても起動する（今日１回限り）"
        '
        'chk_Launch_by_Battery
        '
        Me.chk_Launch_by_Battery.AutoSize = True
        Me.chk_Launch_by_Battery.Location = New System.Drawing.Point(16, 90)
        Me.chk_Launch_by_Battery.Name = "chk_Launch_by_Battery"
        Me.chk_Launch_by_Battery.TabIndex = 3
        Me.chk_Launch_by_Battery.Text = "バッテリー使用時にも自動起動する"
        '
        'lbl_Battery_Threshold
        '
        Me.lbl_Battery_Threshold.AutoSize = True
        Me.lbl_Battery_Threshold.Location = New System.Drawing.Point(36, 120)
        Me.lbl_Battery_Threshold.Name = "lbl_Battery_Threshold"
        Me.lbl_Battery_Threshold.Text = "バッテリー残量（%）がこれ以上のとき"
        '
        'cmb_Battery_Threshold
        '
        Me.cmb_Battery_Threshold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Battery_Threshold.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmb_Battery_Threshold.Location = New System.Drawing.Point(300, 116)
        Me.cmb_Battery_Threshold.Name = "cmb_Battery_Threshold"
        Me.cmb_Battery_Threshold.Size = New System.Drawing.Size(70, 23)
        Me.cmb_Battery_Threshold.TabIndex = 4
        '
        'grp_Log
        '
        Me.grp_Log.Controls.Add(Me.chk_Is_Write_Log_DalreZa)
        Me.grp_Log.Controls.Add(Me.chk_Is_Write_Log_PowerMode)
        Me.grp_Log.Location = New System.Drawing.Point(12, 170)
        Me.grp_Log.Name = "grp_Log"
        Me.grp_Log.Size = New System.Drawing.Size(460, 85)
        Me.grp_Log.TabIndex = 5
        Me.grp_Log.TabStop = False
        Me.grp_Log.Text = "ログ"
        '
        'chk_Is_Write_Log_DalreZa
        '
        Me.chk_Is_Write_Log_DalreZa.AutoSize = True
        Me.chk_Is_Write_Log_DalreZa.Location = New System.Drawing.Point(16, 25)
        Me.chk_Is_Write_Log_DalreZa.Name = "chk_Is_Write_Log_DalreZa"
        Me.chk_Is_Write_Log_DalreZa.TabIndex = 6
        Me.chk_Is_Write_Log_DalreZa.Text = "DalreZa の開始／終了を記録する"
        '
        'chk_Is_Write_Log_PowerMode
        '
        Me.chk_Is_Write_Log_PowerMode.AutoSize = True
        Me.chk_Is_Write_Log_PowerMode.Location = New System.Drawing.Point(16, 52)
        Me.chk_Is_Write_Log_PowerMode.Name = "chk_Is_Write_Log_PowerMode"
        Me.chk_Is_Write_Log_PowerMode.TabIndex = 7
        Me.chk_Is_Write_Log_PowerMode.Text = "電源モード（サスペンド／復帰）を記録する"
        '
        'grp_Power
        '
        Me.grp_Power.Controls.Add(Me.pct_AC_Status)
        Me.grp_Power.Controls.Add(Me.pct_BatteryLife)
        Me.grp_Power.Controls.Add(Me.pct_BatteryCharging)
        Me.grp_Power.Controls.Add(Me.lbl_Power_Information)
        Me.grp_Power.Location = New System.Drawing.Point(12, 263)
        Me.grp_Power.Name = "grp_Power"
        Me.grp_Power.Size = New System.Drawing.Size(460, 110)
        Me.grp_Power.TabIndex = 8
        Me.grp_Power.TabStop = False
        Me.grp_Power.Text = "現在の電源状態"
        '
        'pct_AC_Status
        '
        Me.pct_AC_Status.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_AC_Status.Location = New System.Drawing.Point(16, 25)
        Me.pct_AC_Status.Name = "pct_AC_Status"
        Me.pct_AC_Status.Size = New System.Drawing.Size(32, 32)
        '
        'pct_BatteryLife
        '
        Me.pct_BatteryLife.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_BatteryLife.Location = New System.Drawing.Point(56, 25)
        Me.pct_BatteryLife.Name = "pct_BatteryLife"
        Me.pct_BatteryLife.Size = New System.Drawing.Size(32, 32)
        '
        'pct_BatteryCharging
        '
        Me.pct_BatteryCharging.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_BatteryCharging.Location = New System.Drawing.Point(96, 25)
        Me.pct_BatteryCharging.Name = "pct_BatteryCharging"
        Me.pct_BatteryCharging.Size = New System.Drawing.Size(32, 32)
        '
        'lbl_Power_Information
        '
        Me.lbl_Power_Information.Location = New System.Drawing.Point(140, 22)
        Me.lbl_Power_Information.Name = "lbl_Power_Information"
        Me.lbl_Power_Information.Size = New System.Drawing.Size(310, 80)
        '
        'btn_OK
        '
        Me.btn_OK.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_OK.Location = New System.Drawing.Point(262, 385)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(100, 30)
        Me.btn_OK.TabIndex = 9
        Me.btn_OK.Text = "ＯＫ"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Location = New System.Drawing.Point(372, 385)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 10
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'frm_Settings
        '
        Me.AcceptButton = Me.btn_OK
        Me.CancelButton = Me.btn_Cancel
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(484, 427)
        Me.Controls.Add(Me.grp_Launch)
        Me.Controls.Add(Me.grp_Log)
        Me.Controls.Add(Me.grp_Power)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(DalreZa) 設定"
        Me.grp_Launch.ResumeLayout(False)
        Me.grp_Launch.PerformLayout()
        Me.grp_Log.ResumeLayout(False)
        Me.grp_Log.PerformLayout()
        Me.grp_Power.ResumeLayout(False)
        CType(Me.pct_AC_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct_BatteryLife, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct_BatteryCharging, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grp_Launch As GroupBox
    Friend WithEvents lbl_Check_Interval As Label
    Friend WithEvents cmb_Check_Interval As ComboBox
    Friend WithEvents lbl_Seconds As Label
    Friend WithEvents chk_Launch_after_FixedTime As CheckBox
    Friend WithEvents chk_Launch_by_Battery As CheckBox
    Friend WithEvents lbl_Battery_Threshold As Label
    Friend WithEvents cmb_Battery_Threshold As ComboBox
    Friend WithEvents grp_Log As GroupBox
    Friend WithEvents chk_Is_Write_Log_DalreZa As CheckBox
    Friend WithEvents chk_Is_Write_Log_PowerMode As CheckBox
    Friend WithEvents grp_Power As GroupBox
    Friend WithEvents pct_AC_Status As PictureBox
    Friend WithEvents pct_BatteryLife As PictureBox
    Friend WithEvents pct_BatteryCharging As PictureBox
    Friend WithEvents lbl_Power_Information As Label
    Friend WithEvents btn_OK As Button
    Friend WithEvents btn_Cancel As Button
End Class
