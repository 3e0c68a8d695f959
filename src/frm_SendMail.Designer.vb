<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SendMail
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
        Me.lbl_App = New System.Windows.Forms.Label()
        Me.lbl_Subject = New System.Windows.Forms.Label()
        Me.txt_Subject = New System.Windows.Forms.TextBox()
        Me.lbl_Message = New System.Windows.Forms.Label()
        Me.txt_Message = New System.Windows.Forms.TextBox()
        Me.btn_Send = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_App
        '
        Me.lbl_App.AutoSize = True
        Me.lbl_App.Location = New System.Drawing.Point(12, 12)
        Me.lbl_App.Name = "lbl_App"
        Me.lbl_App.Text = "lbl_App"
        '
        'lbl_Subject
        '
        Me.lbl_Subject.AutoSize = True
        Me.lbl_Subject.Location = New System.Drawing.Point(12, 45)
        Me.lbl_Subject.Name = "lbl_Subject"
        Me.lbl_Subject.Text = "件名"
        '
        'txt_Subject
        '
        Me.txt_Subject.Location = New System.Drawing.Point(80, 42)
        Me.txt_Subject.Name = "txt_Subject"
        Me.txt_Subject.Size = New System.Drawing.Size(390, 23)
        Me.txt_Subject.TabIndex = 1
        '
        'lbl_Message
        '
        Me.lbl_Message.AutoSize = True
        Me.lbl_Message.Location = New System.Drawing.Point(12, 78)
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.Text = "内容"
        '
        'txt_Message
        '
        Me.txt_Message.Location = New System.Drawing.Point(80, 75)
        Me.txt_Message.Multiline = True
        Me.txt_Message.Name = "txt_Message"
        Me.txt_Message.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Message.Size = New System.Drawing.Size(390, 200)
        Me.txt_Message.TabIndex = 2
        '
        'btn_Send
        '
        Me.btn_Send.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Send.Location = New System.Drawing.Point(260, 287)
        Me.btn_Send.Name = "btn_Send"
        Me.btn_Send.Size = New System.Drawing.Size(100, 30)
        Me.btn_Send.TabIndex = 3
        Me.btn_Send.Text = "送信"
        Me.btn_Send.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Location = New System.Drawing.Point(370, 287)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'frm_SendMail
        '
        Me.CancelButton = Me.btn_Cancel
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(484, 329)
        Me.Controls.Add(Me.lbl_App)
        Me.Controls.Add(Me.lbl_Subject)
        Me.Controls.Add(Me.txt_Subject)
        Me.Controls.Add(Me.lbl_Message)
        Me.Controls.Add(Me.txt_Message)
        Me.Controls.Add(Me.btn_Send)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SendMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "問い合わせメール"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_App As Label
    Friend WithEvents lbl_Subject As Label
    Friend WithEvents txt_Subject As TextBox
    Friend WithEvents lbl_Message As Label
    Friend WithEvents txt_Message As TextBox
    Friend WithEvents btn_Send As Button
    Friend WithEvents btn_Cancel As Button
End Class
