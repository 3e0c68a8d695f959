<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PcInfo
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PcInfo))
        Me.lbl_AppVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Version_Info = New System.Windows.Forms.Button()
        Me.btn_System_Info = New System.Windows.Forms.Button()
        Me.btn_System_Property = New System.Windows.Forms.Button()
        Me.pnl_Top = New System.Windows.Forms.Panel()
        Me.pct_App_Icon = New System.Windows.Forms.PictureBox()
        Me.lbl_AppName = New System.Windows.Forms.Label()
        Me.lbl_AppMode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgv_Hardware = New System.Windows.Forms.DataGridView()
        Me.dgv_OS = New System.Windows.Forms.DataGridView()
        Me.OS_Info_Col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OS_Info_Col_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TimerPerformance = New System.Windows.Forms.Timer(Me.components)
        Me.pnl_Bottom = New System.Windows.Forms.Panel()
        Me.lbl_SecondDot = New System.Windows.Forms.Label()
        Me.HW_Info_Col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HW_Info_Col_1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.HW_Info_Col_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HW_Info_Col_3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.HW_Info_Col_4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.pnl_Top.SuspendLayout()
        CType(Me.pct_App_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Hardware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_OS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnl_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_AppVersion
        '
        Me.lbl_AppVersion.AutoSize = True
        Me.lbl_AppVersion.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_AppVersion.ForeColor = System.Drawing.Color.Blue
        Me.lbl_AppVersion.Location = New System.Drawing.Point(188, 42)
        Me.lbl_AppVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_AppVersion.Name = "lbl_AppVersion"
        Me.lbl_AppVersion.Size = New System.Drawing.Size(117, 23)
        Me.lbl_AppVersion.TabIndex = 7
        Me.lbl_AppVersion.Text = "lbl_AppVersion"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(100, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "バージョン"
        '
        'btn_Version_Info
        '
        Me.btn_Version_Info.BackColor = System.Drawing.Color.White
        Me.btn_Version_Info.Location = New System.Drawing.Point(20, 4)
        Me.btn_Version_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Version_Info.Name = "btn_Version_Info"
        Me.btn_Version_Info.Size = New System.Drawing.Size(125, 30)
        Me.btn_Version_Info.TabIndex = 7
        Me.btn_Version_Info.Text = "バージョン情報"
        Me.ToolTip1.SetToolTip(Me.btn_Version_Info, "Windows のバージョン情報を表示します。")
        Me.btn_Version_Info.UseVisualStyleBackColor = False
        '
        'btn_System_Info
        '
        Me.btn_System_Info.BackColor = System.Drawing.Color.White
        Me.btn_System_Info.Location = New System.Drawing.Point(160, 4)
        Me.btn_System_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_System_Info.Name = "btn_System_Info"
        Me.btn_System_Info.Size = New System.Drawing.Size(125, 30)
        Me.btn_System_Info.TabIndex = 8
        Me.btn_System_Info.Text = "システム情報"
        Me.ToolTip1.SetToolTip(Me.btn_System_Info, "ハードウェア、ソフトウェアの設定に関する詳細情報を表示します。")
        Me.btn_System_Info.UseVisualStyleBackColor = False
        '
        'btn_System_Property
        '
        Me.btn_System_Property.BackColor = System.Drawing.Color.White
        Me.btn_System_Property.Location = New System.Drawing.Point(300, 4)
        Me.btn_System_Property.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_System_Property.Name = "btn_System_Property"
        Me.btn_System_Property.Size = New System.Drawing.Size(162, 30)
        Me.btn_System_Property.TabIndex = 9
        Me.btn_System_Property.Text = "システム プロパティ"
        Me.ToolTip1.SetToolTip(Me.btn_System_Property, "コンピュータのシステム設定に関する基本情報を表示します。")
        Me.btn_System_Property.UseVisualStyleBackColor = False
        '
        'pnl_Top
        '
        Me.pnl_Top.Controls.Add(Me.pct_App_Icon)
        Me.pnl_Top.Controls.Add(Me.lbl_AppName)
        Me.pnl_Top.Controls.Add(Me.lbl_AppMode)
        Me.pnl_Top.Controls.Add(Me.Label3)
        Me.pnl_Top.Controls.Add(Me.lbl_AppVersion)
        Me.pnl_Top.Controls.Add(Me.Label1)
        Me.pnl_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Top.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Top.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_Top.Name = "pnl_Top"
        Me.pnl_Top.Size = New System.Drawing.Size(718, 75)
        Me.pnl_Top.TabIndex = 5
        '
        'pct_App_Icon
        '
        Me.pct_App_Icon.BackColor = System.Drawing.Color.Transparent
        Me.pct_App_Icon.BackgroundImage = CType(resources.GetObject("pct_App_Icon.BackgroundImage"), System.Drawing.Image)
        Me.pct_App_Icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_App_Icon.Location = New System.Drawing.Point(12, 12)
        Me.pct_App_Icon.Margin = New System.Windows.Forms.Padding(4)
        Me.pct_App_Icon.Name = "pct_App_Icon"
        Me.pct_App_Icon.Size = New System.Drawing.Size(48, 48)
        Me.pct_App_Icon.TabIndex = 11
        Me.pct_App_Icon.TabStop = False
        '
        'lbl_AppName
        '
        Me.lbl_AppName.AutoSize = True
        Me.lbl_AppName.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_AppName.ForeColor = System.Drawing.Color.Blue
        Me.lbl_AppName.Location = New System.Drawing.Point(100, 12)
        Me.lbl_AppName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_AppName.Name = "lbl_AppName"
        Me.lbl_AppName.Size = New System.Drawing.Size(107, 23)
        Me.lbl_AppName.TabIndex = 10
        Me.lbl_AppName.Text = "lbl_AppName"
        '
        'lbl_AppMode
        '
        Me.lbl_AppMode.AutoSize = True
        Me.lbl_AppMode.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_AppMode.ForeColor = System.Drawing.Color.Blue
        Me.lbl_AppMode.Location = New System.Drawing.Point(425, 42)
        Me.lbl_AppMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_AppMode.Name = "lbl_AppMode"
        Me.lbl_AppMode.Size = New System.Drawing.Size(103, 23)
        Me.lbl_AppMode.TabIndex = 9
        Me.lbl_AppMode.Text = "lbl_AppMode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(375, 44)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 21)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "動作"
        '
        'dgv_Hardware
        '
        Me.dgv_Hardware.AllowUserToAddRows = False
        Me.dgv_Hardware.AllowUserToDeleteRows = False
        Me.dgv_Hardware.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Hardware.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HW_Info_Col_0, Me.HW_Info_Col_1, Me.HW_Info_Col_2, Me.HW_Info_Col_3, Me.HW_Info_Col_4})
        Me.dgv_Hardware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Hardware.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_Hardware.Location = New System.Drawing.Point(0, 0)
        Me.dgv_Hardware.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv_Hardware.MultiSelect = False
        Me.dgv_Hardware.Name = "dgv_Hardware"
        Me.dgv_Hardware.ReadOnly = True
        Me.dgv_Hardware.RowTemplate.Height = 24
        Me.dgv_Hardware.Size = New System.Drawing.Size(718, 401)
        Me.dgv_Hardware.TabIndex = 2
        '
        'dgv_OS
        '
        Me.dgv_OS.AllowUserToAddRows = False
        Me.dgv_OS.AllowUserToDeleteRows = False
        Me.dgv_OS.BackgroundColor = System.Drawing.Color.White
        Me.dgv_OS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_OS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OS_Info_Col_0, Me.OS_Info_Col_1})
        Me.dgv_OS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_OS.Location = New System.Drawing.Point(0, 0)
        Me.dgv_OS.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv_OS.Name = "dgv_OS"
        Me.dgv_OS.ReadOnly = True
        Me.dgv_OS.RowTemplate.Height = 24
        Me.dgv_OS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_OS.Size = New System.Drawing.Size(718, 229)
        Me.dgv_OS.TabIndex = 1
        '
        'OS_Info_Col_0
        '
        Me.OS_Info_Col_0.HeaderText = "項目"
        Me.OS_Info_Col_0.Name = "OS_Info_Col_0"
        Me.OS_Info_Col_0.ReadOnly = True
        '
        'OS_Info_Col_1
        '
        Me.OS_Info_Col_1.HeaderText = "内容"
        Me.OS_Info_Col_1.Name = "OS_Info_Col_1"
        Me.OS_Info_Col_1.ReadOnly = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 75)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgv_OS)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgv_Hardware)
        Me.SplitContainer1.Size = New System.Drawing.Size(718, 634)
        Me.SplitContainer1.SplitterDistance = 229
        Me.SplitContainer1.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 709)
        Me.StatusStrip1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(718, 40)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TimerPerformance
        '
        '
        'pnl_Bottom
        '
        Me.pnl_Bottom.Controls.Add(Me.lbl_SecondDot)
        Me.pnl_Bottom.Controls.Add(Me.btn_System_Property)
        Me.pnl_Bottom.Controls.Add(Me.btn_System_Info)
        Me.pnl_Bottom.Controls.Add(Me.btn_Version_Info)
        Me.pnl_Bottom.Location = New System.Drawing.Point(12, 711)
        Me.pnl_Bottom.Name = "pnl_Bottom"
        Me.pnl_Bottom.Size = New System.Drawing.Size(670, 36)
        Me.pnl_Bottom.TabIndex = 10
        '
        'lbl_SecondDot
        '
        Me.lbl_SecondDot.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SecondDot.Font = New System.Drawing.Font("Meiryo UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_SecondDot.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_SecondDot.Location = New System.Drawing.Point(469, -3)
        Me.lbl_SecondDot.Name = "lbl_SecondDot"
        Me.lbl_SecondDot.Size = New System.Drawing.Size(55, 28)
        Me.lbl_SecondDot.TabIndex = 10
        Me.lbl_SecondDot.Text = "....."
        '
        'HW_Info_Col_0
        '
        Me.HW_Info_Col_0.HeaderText = "項目"
        Me.HW_Info_Col_0.Name = "HW_Info_Col_0"
        Me.HW_Info_Col_0.ReadOnly = True
        Me.HW_Info_Col_0.Width = 130
        '
        'HW_Info_Col_1
        '
        Me.HW_Info_Col_1.HeaderText = ""
        Me.HW_Info_Col_1.Image = My.Resources.Resources.img_Honeydew
        Me.HW_Info_Col_1.Name = "HW_Info_Col_1"
        Me.HW_Info_Col_1.ReadOnly = True
        Me.HW_Info_Col_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.HW_Info_Col_1.Width = 40
        '
        'HW_Info_Col_2
        '
        Me.HW_Info_Col_2.HeaderText = "内容"
        Me.HW_Info_Col_2.Name = "HW_Info_Col_2"
        Me.HW_Info_Col_2.ReadOnly = True
        Me.HW_Info_Col_2.Width = 300
        '
        'HW_Info_Col_3
        '
        Me.HW_Info_Col_3.HeaderText = "使用率"
        Me.HW_Info_Col_3.Image = My.Resources.Resources.img_Honeydew
        Me.HW_Info_Col_3.Name = "HW_Info_Col_3"
        Me.HW_Info_Col_3.ReadOnly = True
        Me.HW_Info_Col_3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.HW_Info_Col_3.Width = 200
        '
        'HW_Info_Col_4
        '
        Me.HW_Info_Col_4.HeaderText = "バー有無"
        Me.HW_Info_Col_4.Name = "HW_Info_Col_4"
        Me.HW_Info_Col_4.ReadOnly = True
        '
        'frm_PcInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(718, 749)
        Me.Controls.Add(Me.pnl_Bottom)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnl_Top)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(740, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(740, 800)
        Me.Name = "frm_PcInfo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " ＰＣ情報"
        Me.pnl_Top.ResumeLayout(False)
        Me.pnl_Top.PerformLayout()
        CType(Me.pct_App_Icon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Hardware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_OS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnl_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_AppVersion As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnl_Top As Panel
    Friend WithEvents dgv_Hardware As DataGridView
    Friend WithEvents dgv_OS As DataGridView
    Friend WithEvents lbl_AppMode As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl_AppName As Label
    Friend WithEvents pct_App_Icon As PictureBox
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents btn_Version_Info As Button
    Friend WithEvents btn_System_Info As Button
    Friend WithEvents btn_System_Property As Button
    Friend WithEvents TimerPerformance As Timer
    Friend WithEvents OS_Info_Col_0 As DataGridViewTextBoxColumn
    Friend WithEvents OS_Info_Col_1 As DataGridViewTextBoxColumn
    Friend WithEvents pnl_Bottom As Panel
    Friend WithEvents lbl_SecondDot As Label
    Friend WithEvents HW_Info_Col_0 As DataGridViewTextBoxColumn
    Friend WithEvents HW_Info_Col_1 As DataGridViewImageColumn
    Friend WithEvents HW_Info_Col_2 As DataGridViewTextBoxColumn
    Friend WithEvents HW_Info_Col_3 As DataGridViewImageColumn
    Friend WithEvents HW_Info_Col_4 As DataGridViewCheckBoxColumn
End Class
