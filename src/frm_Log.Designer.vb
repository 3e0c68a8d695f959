<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Log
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
        Me.pnl_Top = New System.Windows.Forms.Panel()
        Me.lbl_Log_Count = New System.Windows.Forms.Label()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.dgv_Log_Copied = New System.Windows.Forms.DataGridView()
        Me.log_copied_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.log_copied_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.log_copied_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.log_copied_3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnl_Top.SuspendLayout()
        CType(Me.dgv_Log_Copied, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Top
        '
        Me.pnl_Top.Controls.Add(Me.lbl_Log_Count)
        Me.pnl_Top.Controls.Add(Me.btn_Export)
        Me.pnl_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Top.Name = "pnl_Top"
        Me.pnl_Top.Size = New System.Drawing.Size(900, 44)
        '
        'lbl_Log_Count
        '
        Me.lbl_Log_Count.AutoSize = True
        Me.lbl_Log_Count.Location = New System.Drawing.Point(12, 14)
        Me.lbl_Log_Count.Name = "lbl_Log_Count"
        Me.lbl_Log_Count.Text = "lbl_Log_Count"
        '
        'btn_Export
        '
        Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Export.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Export.Location = New System.Drawing.Point(748, 7)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(140, 30)
        Me.btn_Export.TabIndex = 1
        Me.btn_Export.Text = "エクスポート..."
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'dgv_Log_Copied
        '
        Me.dgv_Log_Copied.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.log_copied_0, Me.log_copied_1, Me.log_copied_2, Me.log_copied_3})
        Me.dgv_Log_Copied.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Log_Copied.Name = "dgv_Log_Copied"
        Me.dgv_Log_Copied.TabIndex = 2
        '
        'log_copied_0
        '
        Me.log_copied_0.HeaderText = "起動対象"
        Me.log_copied_0.Name = "log_copied_0"
        '
        'log_copied_1
        '
        Me.log_copied_1.HeaderText = "メモ"
        Me.log_copied_1.Name = "log_copied_1"
        '
        'log_copied_2
        '
        Me.log_copied_2.HeaderText = "起動日時"
        Me.log_copied_2.Name = "log_copied_2"
        '
        'log_copied_3
        '
        Me.log_copied_3.HeaderText = "結果"
        Me.log_copied_3.Name = "log_copied_3"
        '
        'frm_Log
        '
        Me.ClientSize = New System.Drawing.Size(900, 450)
        Me.Controls.Add(Me.dgv_Log_Copied)
        Me.Controls.Add(Me.pnl_Top)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Log"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(DalreZa) ログ 一覧"
        Me.pnl_Top.ResumeLayout(False)
        Me.pnl_Top.PerformLayout()
        CType(Me.dgv_Log_Copied, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnl_Top As Panel
    Friend WithEvents lbl_Log_Count As Label
    Friend WithEvents btn_Export As Button
    Friend WithEvents dgv_Log_Copied As DataGridView
    Friend WithEvents log_copied_0 As DataGridViewTextBoxColumn
    Friend WithEvents log_copied_1 As DataGridViewTextBoxColumn
    Friend WithEvents log_copied_2 As DataGridViewTextBoxColumn
    Friend WithEvents log_copied_3 As DataGridViewTextBoxColumn
End Class
