Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_License_Regist
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_License_Regist))
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmb_UserBirthDD = New System.Windows.Forms.ComboBox()
        Me.cmb_UserBirthMM = New System.Windows.Forms.ComboBox()
        Me.txt_UserMailAddress = New System.Windows.Forms.TextBox()
        Me.txt_UserName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_Key_1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Key_2 = New System.Windows.Forms.TextBox()
        Me.txt_Key_3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_Regist = New System.Windows.Forms.Button()
        Me.lbl_Msg = New System.Windows.Forms.Label()
        Me.lbl_LicenseKey = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pct_Key = New System.Windows.Forms.PictureBox()
        CType(Me.pct_Key, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(246, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "日"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(170, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "月"
        '
        'cmb_UserBirthDD
        '
        Me.cmb_UserBirthDD.FormattingEnabled = True
        Me.cmb_UserBirthDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_UserBirthDD.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_UserBirthDD.Location = New System.Drawing.Point(194, 145)
        Me.cmb_UserBirthDD.MaxLength = 2
        Me.cmb_UserBirthDD.Name = "cmb_UserBirthDD"
        Me.cmb_UserBirthDD.Size = New System.Drawing.Size(50, 23)
        Me.cmb_UserBirthDD.TabIndex = 3
        '
        'cmb_UserBirthMM
        '
        Me.cmb_UserBirthMM.FormattingEnabled = True
        Me.cmb_UserBirthMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_UserBirthMM.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmb_UserBirthMM.Location = New System.Drawing.Point(118, 145)
        Me.cmb_UserBirthMM.MaxLength = 2
        Me.cmb_UserBirthMM.Name = "cmb_UserBirthMM"
        Me.cmb_UserBirthMM.Size = New System.Drawing.Size(50, 23)
        Me.cmb_UserBirthMM.TabIndex = 2
        '
        'txt_UserMailAddress
        '
        Me.txt_UserMailAddress.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_UserMailAddress.Location = New System.Drawing.Point(118, 108)
        Me.txt_UserMailAddress.MaxLength = 80
        Me.txt_UserMailAddress.Name = "txt_UserMailAddress"
        Me.txt_UserMailAddress.Size = New System.Drawing.Size(280, 23)
        Me.txt_UserMailAddress.TabIndex = 1
        '
        'txt_UserName
        '
        Me.txt_UserName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt_UserName.Location = New System.Drawing.Point(118, 75)
        Me.txt_UserName.MaxLength = 40
        Me.txt_UserName.Name = "txt_UserName"
        Me.txt_UserName.Size = New System.Drawing.Size(162, 23)
        Me.txt_UserName.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "誕生日（月日）"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(45, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "メールアドレス"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "氏名（姓名）"
        '
        'txt_Key_1
        '
        Me.txt_Key_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Key_1.Location = New System.Drawing.Point(118, 185)
        Me.txt_Key_1.MaxLength = 4
        Me.txt_Key_1.Name = "txt_Key_1"
        Me.txt_Key_1.Size = New System.Drawing.Size(50, 23)
        Me.txt_Key_1.TabIndex = 4
        Me.txt_Key_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 189)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "ライセンスキー"
        '
        'txt_Key_2
        '
        Me.txt_Key_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Key_2.Location = New System.Drawing.Point(194, 185)
        Me.txt_Key_2.MaxLength = 4
        Me.txt_Key_2.Name = "txt_Key_2"
        Me.txt_Key_2.Size = New System.Drawing.Size(50, 23)
        Me.txt_Key_2.TabIndex = 5
        Me.txt_Key_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Key_3
        '
        Me.txt_Key_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Key_3.Location = New System.Drawing.Point(270, 185)
        Me.txt_Key_3.MaxLength = 4
        Me.txt_Key_3.Name = "txt_Key_3"
        Me.txt_Key_3.Size = New System.Drawing.Size(50, 23)
        Me.txt_Key_3.TabIndex = 6
        Me.txt_Key_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(173, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "ー"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(247, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "ー"
        '
        'btn_Regist
        '
        Me.btn_Regist.BackColor = System.Drawing.Color.LightGreen
        Me.btn_Regist.Location = New System.Drawing.Point(338, 222)
        Me.btn_Regist.Name = "btn_Regist"
        Me.btn_Regist.Size = New System.Drawing.Size(60, 28)
        Me.btn_Regist.TabIndex = 8
        Me.btn_Regist.Text = "登録"
        Me.btn_Regist.UseVisualStyleBackColor = False
        '
        'lbl_Msg
        '
        Me.lbl_Msg.AutoSize = True
        Me.lbl_Msg.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Msg.Location = New System.Drawing.Point(118, 13)
        Me.lbl_Msg.Name = "lbl_Msg"
        Me.lbl_Msg.Size = New System.Drawing.Size(216, 30)
        Me.lbl_Msg.TabIndex = 18
        Me.lbl_Msg.Text = "ライセンス注文時に入力したユーザー情報と" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "通知されたライセンスキーを入力してください。"
        '
        'lbl_LicenseKey
        '
        Me.lbl_LicenseKey.AutoSize = True
        Me.lbl_LicenseKey.Font = New System.Drawing.Font("メイリオ", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_LicenseKey.Location = New System.Drawing.Point(144, 226)
        Me.lbl_LicenseKey.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_LicenseKey.Name = "lbl_LicenseKey"
        Me.lbl_LicenseKey.Size = New System.Drawing.Size(112, 21)
        Me.lbl_LicenseKey.TabIndex = 50
        Me.lbl_LicenseKey.Text = "lbl_LicenseKey"
        '
        'pct_Key
        '
        Me.pct_Key.BackgroundImage = My.Resources.Resources.Lock_Close
        Me.pct_Key.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_Key.Location = New System.Drawing.Point(344, 160)
        Me.pct_Key.Name = "pct_Key"
        Me.pct_Key.Size = New System.Drawing.Size(48, 48)
        Me.pct_Key.TabIndex = 52
        Me.pct_Key.TabStop = False
        '
        'frm_License_Regist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(416, 261)
        Me.Controls.Add(Me.pct_Key)
        Me.Controls.Add(Me.btn_Regist)
        Me.Controls.Add(Me.txt_Key_3)
        Me.Controls.Add(Me.txt_UserName)
        Me.Controls.Add(Me.txt_Key_2)
        Me.Controls.Add(Me.txt_UserMailAddress)
        Me.Controls.Add(Me.txt_Key_1)
        Me.Controls.Add(Me.cmb_UserBirthMM)
        Me.Controls.Add(Me.cmb_UserBirthDD)
        Me.Controls.Add(Me.lbl_LicenseKey)
        Me.Controls.Add(Me.lbl_Msg)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LinkForm_Regist"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ライセンス登録"
        CType(Me.pct_Key, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cmb_UserBirthDD As ComboBox
    Friend WithEvents cmb_UserBirthMM As ComboBox
    Friend WithEvents txt_UserMailAddress As TextBox
    Friend WithEvents txt_UserName As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_Key_1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_Key_3 As TextBox
    Friend WithEvents txt_Key_2 As TextBox
    Friend WithEvents btn_Regist As Button
    Friend WithEvents lbl_Msg As Label
    Friend WithEvents lbl_LicenseKey As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pct_Key As PictureBox
End Class
