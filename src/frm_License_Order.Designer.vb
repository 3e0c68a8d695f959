<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_License_Order
    Inherits frm_BankInfo

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp_UserInfo = New System.Windows.Forms.GroupBox()
        Me.lbl_UserName = New System.Windows.Forms.Label()
        Me.txt_UserName = New System.Windows.Forms.TextBox()
        Me.lbl_UserMailAddress = New System.Windows.Forms.Label()
        Me.txt_UserMailAddress = New System.Windows.Forms.TextBox()
        Me.lbl_UserBirth = New System.Windows.Forms.Label()
        Me.cmb_UserBirthMM = New System.Windows.Forms.ComboBox()
        Me.lbl_Month = New System.Windows.Forms.Label()
        Me.cmb_UserBirthDD = New System.Windows.Forms.ComboBox()
        Me.lbl_Day = New System.Windows.Forms.Label()
        Me.btn_Send = New System.Windows.Forms.Button()
        Me.grp_UserInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_UserInfo
        '
        Me.grp_UserInfo.BackColor = System.Drawing.Color.Snow
        Me.grp_UserInfo.Controls.Add(Me.lbl_UserName)
        Me.grp_UserInfo.Controls.Add(Me.txt_UserName)
        Me.grp_UserInfo.Controls.Add(Me.lbl_UserMailAddress)
        Me.grp_UserInfo.Controls.Add(Me.txt_UserMailAddress)
        Me.grp_UserInfo.Controls.Add(Me.lbl_UserBirth)
        Me.grp_UserInfo.Controls.Add(Me.cmb_UserBirthMM)
        Me.grp_UserInfo.Controls.Add(Me.lbl_Month)
        Me.grp_UserInfo.Controls.Add(Me.cmb_UserBirthDD)
        Me.grp_UserInfo.Controls.Add(Me.lbl_Day)
        Me.grp_UserInfo.Location = New System.Drawing.Point(62, 335)
        Me.grp_UserInfo.Name = "grp_UserInfo"
        Me.grp_UserInfo.Size = New System.Drawing.Size(438, 130)
        Me.grp_UserInfo.TabIndex = 10
        Me.grp_UserInfo.TabStop = False
        Me.grp_UserInfo.Text = "ご注文者（ライセンスキーの作成に使います）"
        '
        'lbl_UserName
        '
        Me.lbl_UserName.AutoSize = True
        Me.lbl_UserName.Location = New System.Drawing.Point(12, 27)
        Me.lbl_UserName.Name = "lbl_UserName"
        Me.lbl_UserName.Text = "お名前"
        '
        'txt_UserName
        '
        Me.txt_UserName.Location = New System.Drawing.Point(120, 24)
        Me.txt_UserName.MaxLength = 40
        Me.txt_UserName.Name = "txt_UserName"
        Me.txt_UserName.Size = New System.Drawing.Size(300, 24)
        Me.txt_UserName.TabIndex = 11
        '
        'lbl_UserMailAddress
        '
        Me.lbl_UserMailAddress.AutoSize = True
        Me.lbl_UserMailAddress.Location = New System.Drawing.Point(12, 60)
        Me.lbl_UserMailAddress.Name = "lbl_UserMailAddress"
        Me.lbl_UserMailAddress.Text = "メールアドレス"
        '
        'txt_UserMailAddress
        '
        Me.txt_UserMailAddress.Location = New System.Drawing.Point(120, 57)
        Me.txt_UserMailAddress.MaxLength = 80
        Me.txt_UserMailAddress.Name = "txt_UserMailAddress"
        Me.txt_UserMailAddress.Size = New System.Drawing.Size(300, 24)
        Me.txt_UserMailAddress.TabIndex = 12
        '
        'lbl_UserBirth
        '
        Me.lbl_UserBirth.AutoSize = True
        Me.lbl_UserBirth.Location = New System.Drawing.Point(12, 93)
        Me.lbl_UserBirth.Name = "lbl_UserBirth"
        Me.lbl_UserBirth.Text = "誕生日"
        '
        'cmb_UserBirthMM
        '
        Me.cmb_UserBirthMM.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmb_UserBirthMM.Location = New System.Drawing.Point(120, 90)
        Me.cmb_UserBirthMM.MaxLength = 2
        Me.cmb_UserBirthMM.Name = "cmb_UserBirthMM"
        Me.cmb_UserBirthMM.Size = New System.Drawing.Size(60, 24)
        Me.cmb_UserBirthMM.TabIndex = 13
        '
        'lbl_Month
        '
        Me.lbl_Month.AutoSize = True
        Me.lbl_Month.Location = New System.Drawing.Point(184, 93)
        Me.lbl_Month.Name = "lbl_Month"
        Me.lbl_Month.Text = "月"
        '
        'cmb_UserBirthDD
        '
        Me.cmb_UserBirthDD.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_UserBirthDD.Location = New System.Drawing.Point(214, 90)
        Me.cmb_UserBirthDD.MaxLength = 2
        Me.cmb_UserBirthDD.Name = "cmb_UserBirthDD"
        Me.cmb_UserBirthDD.Size = New System.Drawing.Size(60, 24)
        Me.cmb_UserBirthDD.TabIndex = 14
        '
        'lbl_Day
        '
        Me.lbl_Day.AutoSize = True
        Me.lbl_Day.Location = New System.Drawing.Point(278, 93)
        Me.lbl_Day.Name = "lbl_Day"
        Me.lbl_Day.Text = "日"
        '
        'btn_Send
        '
        Me.btn_Send.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Send.Location = New System.Drawing.Point(300, 475)
        Me.btn_Send.Name = "btn_Send"
        Me.btn_Send.Size = New System.Drawing.Size(200, 32)
        Me.btn_Send.TabIndex = 15
        Me.btn_Send.Text = "注文メールを作成する"
        Me.btn_Send.UseVisualStyleBackColor = False
        '
        'frm_License_Order
        '
        Me.ClientSize = New System.Drawing.Size(514, 520)
        Me.Controls.Add(Me.grp_UserInfo)
        Me.Controls.Add(Me.btn_Send)
        Me.Name = "frm_License_Order"
        Me.ShowInTaskbar = True
        Me.Text = "ライセンス注文メール"
        Me.grp_UserInfo.ResumeLayout(False)
        Me.grp_UserInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grp_UserInfo As GroupBox
    Friend WithEvents lbl_UserName As Label
    Friend WithEvents txt_UserName As TextBox
    Friend WithEvents lbl_UserMailAddress As Label
    Friend WithEvents txt_UserMailAddress As TextBox
    Friend WithEvents lbl_UserBirth As Label
    Friend WithEvents cmb_UserBirthMM As ComboBox
    Friend WithEvents lbl_Month As Label
    Friend WithEvents cmb_UserBirthDD As ComboBox
    Friend WithEvents lbl_Day As Label
    Friend WithEvents btn_Send As Button
End Class
