<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BankInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BankInfo))
        Me.lbl_Thanks_Heading = New System.Windows.Forms.Label()
        Me.grp_Yuucho = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grp_Donate_Fee = New System.Windows.Forms.GroupBox()
        Me.lbl_License_Fee = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp_Yuucho.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Donate_Fee.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Thanks_Heading
        '
        Me.lbl_Thanks_Heading.BackColor = System.Drawing.Color.White
        Me.lbl_Thanks_Heading.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Thanks_Heading.Location = New System.Drawing.Point(13, 12)
        Me.lbl_Thanks_Heading.Name = "lbl_Thanks_Heading"
        Me.lbl_Thanks_Heading.Size = New System.Drawing.Size(487, 56)
        Me.lbl_Thanks_Heading.TabIndex = 0
        Me.lbl_Thanks_Heading.Text = "ライセンス料金のお振り込み先は、下記のとおりです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "入金確認後にライセンスキーをメールにてお送りいたします。"
        Me.lbl_Thanks_Heading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_Yuucho
        '
        Me.grp_Yuucho.BackColor = System.Drawing.Color.White
        Me.grp_Yuucho.Controls.Add(Me.Label22)
        Me.grp_Yuucho.Controls.Add(Me.Label27)
        Me.grp_Yuucho.Controls.Add(Me.Label28)
        Me.grp_Yuucho.Controls.Add(Me.Label29)
        Me.grp_Yuucho.Controls.Add(Me.Label31)
        Me.grp_Yuucho.Controls.Add(Me.Label32)
        Me.grp_Yuucho.Controls.Add(Me.Label34)
        Me.grp_Yuucho.Controls.Add(Me.Label25)
        Me.grp_Yuucho.Controls.Add(Me.Label24)
        Me.grp_Yuucho.Controls.Add(Me.Label7)
        Me.grp_Yuucho.Controls.Add(Me.Label21)
        Me.grp_Yuucho.Controls.Add(Me.Label9)
        Me.grp_Yuucho.Controls.Add(Me.Label10)
        Me.grp_Yuucho.Controls.Add(Me.Label11)
        Me.grp_Yuucho.Controls.Add(Me.Label12)
        Me.grp_Yuucho.Controls.Add(Me.Label13)
        Me.grp_Yuucho.Controls.Add(Me.Label14)
        Me.grp_Yuucho.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp_Yuucho.Location = New System.Drawing.Point(62, 82)
        Me.grp_Yuucho.Name = "grp_Yuucho"
        Me.grp_Yuucho.Size = New System.Drawing.Size(438, 160)
        Me.grp_Yuucho.TabIndex = 3
        Me.grp_Yuucho.TabStop = False
        Me.grp_Yuucho.Text = "【振込先】　ゆうちょ銀行（普通預金）"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(276, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 19)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "〇九八（ゼロキュウハチ）"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(15, 82)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(54, 19)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "番号："
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(67, 82)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 19)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "12345671"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(15, 106)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 19)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "名義："
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(15, 58)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(54, 19)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "記号："
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(68, 106)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 19)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "ヤマダ　タロウ"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(67, 58)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 19)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "10990"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(224, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 19)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "他行から振込"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(134, 19)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "ゆうちょ銀行から振込"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(224, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 19)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "店番："
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(276, 82)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 19)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "098"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(224, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 19)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "名義："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(224, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 19)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "口座："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(224, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 19)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "店名："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(277, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 19)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "ヤマダ　タロウ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(277, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 19)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "1234567"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(276, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 19)
        Me.Label14.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.DalreZa_04
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(22, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 38)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(64, 246)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(438, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "振込手数料はご負担くださるようお願いいたします。"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grp_Donate_Fee
        '
        Me.grp_Donate_Fee.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grp_Donate_Fee.Controls.Add(Me.lbl_License_Fee)
        Me.grp_Donate_Fee.Location = New System.Drawing.Point(62, 274)
        Me.grp_Donate_Fee.Name = "grp_Donate_Fee"
        Me.grp_Donate_Fee.Size = New System.Drawing.Size(438, 48)
        Me.grp_Donate_Fee.TabIndex = 2
        Me.grp_Donate_Fee.TabStop = False
        Me.grp_Donate_Fee.Text = "　ライセンス料金"
        '
        'lbl_License_Fee
        '
        Me.lbl_License_Fee.AutoSize = True
        Me.lbl_License_Fee.BackColor = System.Drawing.Color.Transparent
        Me.lbl_License_Fee.Font = New System.Drawing.Font("Meiryo UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_License_Fee.ForeColor = System.Drawing.Color.Black
        Me.lbl_License_Fee.Location = New System.Drawing.Point(120, 20)
        Me.lbl_License_Fee.Name = "lbl_License_Fee"
        Me.lbl_License_Fee.Size = New System.Drawing.Size(125, 19)
        Me.lbl_License_Fee.TabIndex = 0
        Me.lbl_License_Fee.Text = "lbl_License_Fee"
        '
        'frm_BankInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(514, 335)
        Me.Controls.Add(Me.grp_Donate_Fee)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.grp_Yuucho)
        Me.Controls.Add(Me.lbl_Thanks_Heading)
        Me.Controls.Add(Me.Label8)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BankInfo"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "振込先 情報"
        Me.grp_Yuucho.ResumeLayout(False)
        Me.grp_Yuucho.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Donate_Fee.ResumeLayout(False)
        Me.grp_Donate_Fee.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Thanks_Heading As Label
    Friend WithEvents grp_Yuucho As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents grp_Donate_Fee As GroupBox
    Friend WithEvents lbl_License_Fee As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label7 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
End Class
