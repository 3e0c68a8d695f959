<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Task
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
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Task))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.dgv_Task_Copied = New System.Windows.Forms.DataGridView()
        Me.copied_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copied_28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv_Task_Copied, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 429)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1205, 22)
        Me.StatusStrip1.TabIndex = 12
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'dgv_Task_Copied
        '
        Me.dgv_Task_Copied.AllowUserToAddRows = False
        Me.dgv_Task_Copied.AllowUserToDeleteRows = False
        Me.dgv_Task_Copied.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Task_Copied.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.copied_0, Me.copied_1, Me.copied_2, Me.copied_3, Me.copied_4, Me.copied_5, Me.copied_6, Me.copied_7, Me.copied_8, Me.copied_9, Me.copied_10, Me.copied_11, Me.copied_12, Me.copied_13, Me.copied_14, Me.copied_15, Me.copied_16, Me.copied_17, Me.copied_18, Me.copied_19, Me.copied_20, Me.copied_21, Me.copied_22, Me.copied_23, Me.copied_24, Me.copied_25, Me.copied_26, Me.copied_27, Me.copied_28})
        Me.dgv_Task_Copied.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Task_Copied.Location = New System.Drawing.Point(0, 0)
        Me.dgv_Task_Copied.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv_Task_Copied.Name = "dgv_Task_Copied"
        Me.dgv_Task_Copied.RowHeadersVisible = False
        Me.dgv_Task_Copied.RowTemplate.Height = 21
        Me.dgv_Task_Copied.Size = New System.Drawing.Size(1205, 429)
        Me.dgv_Task_Copied.TabIndex = 13
        '
        'copied_0
        '
        Me.copied_0.HeaderText = "直近起動日"
        Me.copied_0.Name = "copied_0"
        '
        'copied_1
        '
        Me.copied_1.FillWeight = 500.0!
        Me.copied_1.HeaderText = "起動対象"
        Me.copied_1.Name = "copied_1"
        Me.copied_1.Width = 500
        '
        'copied_2
        '
        Me.copied_2.HeaderText = "メモ"
        Me.copied_2.Name = "copied_2"
        '
        'copied_3
        '
        Me.copied_3.FillWeight = 60.0!
        Me.copied_3.HeaderText = "Win起動時"
        Me.copied_3.Name = "copied_3"
        Me.copied_3.Width = 60
        '
        'copied_4
        '
        Me.copied_4.HeaderText = "時"
        Me.copied_4.Name = "copied_4"
        '
        'copied_5
        '
        Me.copied_5.HeaderText = "分"
        Me.copied_5.Name = "copied_5"
        '
        'copied_6
        '
        Me.copied_6.HeaderText = "曜"
        Me.copied_6.Name = "copied_6"
        '
        'copied_7
        '
        Me.copied_7.HeaderText = "曜"
        Me.copied_7.Name = "copied_7"
        '
        'copied_8
        '
        Me.copied_8.HeaderText = "曜"
        Me.copied_8.Name = "copied_8"
        '
        'copied_9
        '
        Me.copied_9.FillWeight = 40.0!
        Me.copied_9.HeaderText = "日"
        Me.copied_9.Name = "copied_9"
        Me.copied_9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.copied_9.Width = 40
        '
        'copied_10
        '
        Me.copied_10.FillWeight = 40.0!
        Me.copied_10.HeaderText = "日"
        Me.copied_10.Name = "copied_10"
        Me.copied_10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.copied_10.Width = 40
        '
        'copied_11
        '
        Me.copied_11.HeaderText = "日"
        Me.copied_11.Name = "copied_11"
        '
        'copied_12
        '
        Me.copied_12.FillWeight = 40.0!
        Me.copied_12.HeaderText = "第"
        Me.copied_12.Name = "copied_12"
        Me.copied_12.Width = 40
        '
        'copied_13
        '
        Me.copied_13.FillWeight = 40.0!
        Me.copied_13.HeaderText = "曜"
        Me.copied_13.Name = "copied_13"
        Me.copied_13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.copied_13.Width = 40
        '
        'copied_14
        '
        Me.copied_14.FillWeight = 40.0!
        Me.copied_14.HeaderText = "第"
        Me.copied_14.Name = "copied_14"
        Me.copied_14.Width = 40
        '
        'copied_15
        '
        Me.copied_15.FillWeight = 40.0!
        Me.copied_15.HeaderText = "曜"
        Me.copied_15.Name = "copied_15"
        Me.copied_15.Width = 40
        '
        'copied_16
        '
        Me.copied_16.FillWeight = 40.0!
        Me.copied_16.HeaderText = "第"
        Me.copied_16.Name = "copied_16"
        Me.copied_16.Width = 40
        '
        'copied_17
        '
        Me.copied_17.FillWeight = 40.0!
        Me.copied_17.HeaderText = "曜"
        Me.copied_17.Name = "copied_17"
        Me.copied_17.Width = 40
        '
        'copied_18
        '
        Me.copied_18.HeaderText = "月"
        Me.copied_18.Name = "copied_18"
        '
        'copied_19
        '
        Me.copied_19.HeaderText = "日"
        Me.copied_19.Name = "copied_19"
        '
        'copied_20
        '
        Me.copied_20.HeaderText = "月"
        Me.copied_20.Name = "copied_20"
        '
        'copied_21
        '
        Me.copied_21.HeaderText = "日"
        Me.copied_21.Name = "copied_21"
        '
        'copied_22
        '
        Me.copied_22.HeaderText = "月"
        Me.copied_22.Name = "copied_22"
        '
        'copied_23
        '
        Me.copied_23.HeaderText = "日"
        Me.copied_23.Name = "copied_23"
        '
        'copied_24
        '
        Me.copied_24.HeaderText = "遅延時間"
        Me.copied_24.Name = "copied_24"
        '
        'copied_25
        '
        Me.copied_25.HeaderText = "復帰後起動"
        Me.copied_25.Name = "copied_25"
        '
        'copied_26
        '
        Me.copied_26.HeaderText = "時"
        Me.copied_26.Name = "copied_26"
        '
        'copied_27
        '
        Me.copied_27.HeaderText = "時"
        Me.copied_27.Name = "copied_27"
        '
        'copied_28
        '
        Me.copied_28.HeaderText = "時"
        Me.copied_28.Name = "copied_28"
        '
        'frm_Task
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1205, 451)
        Me.Controls.Add(Me.dgv_Task_Copied)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1220, 488)
        Me.Name = "frm_Task"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(DalreZa) タスク 一覧"
        CType(Me.dgv_Task_Copied, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents dgv_Task_Copied As DataGridView
    Friend WithEvents copied_0 As DataGridViewTextBoxColumn
    Friend WithEvents copied_1 As DataGridViewTextBoxColumn
    Friend WithEvents copied_2 As DataGridViewTextBoxColumn
    Friend WithEvents copied_3 As DataGridViewTextBoxColumn
    Friend WithEvents copied_4 As DataGridViewTextBoxColumn
    Friend WithEvents copied_5 As DataGridViewTextBoxColumn
    Friend WithEvents copied_6 As DataGridViewTextBoxColumn
    Friend WithEvents copied_7 As DataGridViewTextBoxColumn
    Friend WithEvents copied_8 As DataGridViewTextBoxColumn
    Friend WithEvents copied_9 As DataGridViewTextBoxColumn
    Friend WithEvents copied_10 As DataGridViewTextBoxColumn
    Friend WithEvents copied_11 As DataGridViewTextBoxColumn
    Friend WithEvents copied_12 As DataGridViewTextBoxColumn
    Friend WithEvents copied_13 As DataGridViewTextBoxColumn
    Friend WithEvents copied_14 As DataGridViewTextBoxColumn
    Friend WithEvents copied_15 As DataGridViewTextBoxColumn
    Friend WithEvents copied_16 As DataGridViewTextBoxColumn
    Friend WithEvents copied_17 As DataGridViewTextBoxColumn
    Friend WithEvents copied_18 As DataGridViewTextBoxColumn
    Friend WithEvents copied_19 As DataGridViewTextBoxColumn
    Friend WithEvents copied_20 As DataGridViewTextBoxColumn
    Friend WithEvents copied_21 As DataGridViewTextBoxColumn
    Friend WithEvents copied_22 As DataGridViewTextBoxColumn
    Friend WithEvents copied_23 As DataGridViewTextBoxColumn
    Friend WithEvents copied_24 As DataGridViewTextBoxColumn
    Friend WithEvents copied_25 As DataGridViewTextBoxColumn
    Friend WithEvents copied_26 As DataGridViewTextBoxColumn
    Friend WithEvents copied_27 As DataGridViewTextBoxColumn
    Friend WithEvents copied_28 As DataGridViewTextBoxColumn
End Class
