<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LinkForm_PcInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LinkForm_PcInfo))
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
        Me.pnl_Middle = New System.Windows.Forms.Panel()
        Me.pnl_Middle_Middle = New System.Windows.Forms.Panel()
        Me.dgv_Hardware = New System.Windows.Forms.DataGridView()
        Me.Hardware_Info_Col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hardware_Info_Col_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.pnl_Middle_Top = New System.Windows.Forms.Panel()
        Me.dgv_OS = New System.Windows.Forms.DataGridView()
        Me.OS_Info_Col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OS_Info_Col_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnl_Top.SuspendLayout()
        CType(Me.pct_App_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Middle.SuspendLayout()
        Me.pnl_Middle_Middle.SuspendLayout()
        CType(Me.dgv_Hardware, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Middle_Top.SuspendLayout()
        CType(Me.dgv_OS, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btn_Version_Info.Location = New System.Drawing.Point(38, 391)
        Me.btn_Version_Info.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_Version_Info.Name = "btn_Version_Info"
        Me.btn_Version_Info.Size = New System.Drawing.Size(125, 32)
        Me.btn_Version_Info.TabIndex = 4
        Me.btn_Version_Info.Text = "バージョン情報"
        Me.ToolTip1.SetToolTip(Me.btn_Version_Info, "Windows のバージョン情報を表示します。")
        Me.btn_Version_Info.UseVisualStyleBackColor = False
        '
        'btn_System_Info
        '
        Me.btn_System_Info.BackColor = System.Drawing.Color.White
        Me.btn_System_Info.Location = New System.Drawing.Point(188, 391)
        Me.btn_System_Info.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_System_Info.Name = "btn_System_Info"
        Me.btn_System_Info.Size = New System.Drawing.Size(125, 32)
        Me.btn_System_Info.TabIndex = 5
        Me.btn_System_Info.Text = "システム情報"
        Me.ToolTip1.SetToolTip(Me.btn_System_Info, "ハードウェア、ソフトウェアの設定に関する詳細情報を表示します。")
        Me.btn_System_Info.UseVisualStyleBackColor = False
        '
        'btn_System_Property
        '
        Me.btn_System_Property.BackColor = System.Drawing.Color.White
        Me.btn_System_Property.Location = New System.Drawing.Point(338, 391)
        Me.btn_System_Property.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_System_Property.Name = "btn_System_Property"
        Me.btn_System_Property.Size = New System.Drawing.Size(162, 32)
        Me.btn_System_Property.TabIndex = 6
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
        Me.pnl_Top.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnl_Top.Name = "pnl_Top"
        Me.pnl_Top.Size = New System.Drawing.Size(730, 75)
        Me.pnl_Top.TabIndex = 5
        '
        'pct_App_Icon
        '
        Me.pct_App_Icon.BackColor = System.Drawing.Color.Transparent
        Me.pct_App_Icon.BackgroundImage = CType(resources.GetObject("pct_App_Icon.BackgroundImage"), System.Drawing.Image)
        Me.pct_App_Icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_App_Icon.Location = New System.Drawing.Point(12, 12)
        Me.pct_App_Icon.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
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
        'pnl_Middle
        '
        Me.pnl_Middle.Controls.Add(Me.pnl_Middle_Middle)
        Me.pnl_Middle.Controls.Add(Me.pnl_Middle_Top)
        Me.pnl_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Middle.Location = New System.Drawing.Point(0, 75)
        Me.pnl_Middle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnl_Middle.Name = "pnl_Middle"
        Me.pnl_Middle.Size = New System.Drawing.Size(730, 701)
        Me.pnl_Middle.TabIndex = 6
        '
        'pnl_Middle_Middle
        '
        Me.pnl_Middle_Middle.Controls.Add(Me.btn_System_Property)
        Me.pnl_Middle_Middle.Controls.Add(Me.btn_System_Info)
        Me.pnl_Middle_Middle.Controls.Add(Me.btn_Version_Info)
        Me.pnl_Middle_Middle.Controls.Add(Me.dgv_Hardware)
        Me.pnl_Middle_Middle.Controls.Add(Me.StatusStrip1)
        Me.pnl_Middle_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Middle_Middle.Location = New System.Drawing.Point(0, 275)
        Me.pnl_Middle_Middle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnl_Middle_Middle.Name = "pnl_Middle_Middle"
        Me.pnl_Middle_Middle.Size = New System.Drawing.Size(730, 426)
        Me.pnl_Middle_Middle.TabIndex = 4
        '
        'dgv_Hardware
        '
        Me.dgv_Hardware.AllowUserToAddRows = False
        Me.dgv_Hardware.AllowUserToDeleteRows = False
        Me.dgv_Hardware.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Hardware.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Hardware.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Hardware_Info_Col_0, Me.Hardware_Info_Col_1})
        Me.dgv_Hardware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Hardware.Location = New System.Drawing.Point(0, 0)
        Me.dgv_Hardware.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgv_Hardware.Name = "dgv_Hardware"
        Me.dgv_Hardware.ReadOnly = True
        Me.dgv_Hardware.RowTemplate.Height = 24
        Me.dgv_Hardware.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Hardware.Size = New System.Drawing.Size(730, 386)
        Me.dgv_Hardware.TabIndex = 2
        '
        'Hardware_Info_Col_0
        '
        Me.Hardware_Info_Col_0.HeaderText = "Item"
        Me.Hardware_Info_Col_0.Name = "Hardware_Info_Col_0"
        Me.Hardware_Info_Col_0.ReadOnly = True
        '
        'Hardware_Info_Col_1
        '
        Me.Hardware_Info_Col_1.HeaderText = "Value"
        Me.Hardware_Info_Col_1.Name = "Hardware_Info_Col_1"
        Me.Hardware_Info_Col_1.ReadOnly = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 386)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(730, 40)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pnl_Middle_Top
        '
        Me.pnl_Middle_Top.Controls.Add(Me.dgv_OS)
        Me.pnl_Middle_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Middle_Top.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Middle_Top.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnl_Middle_Top.Name = "pnl_Middle_Top"
        Me.pnl_Middle_Top.Size = New System.Drawing.Size(730, 275)
        Me.pnl_Middle_Top.TabIndex = 3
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
        Me.dgv_OS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgv_OS.Name = "dgv_OS"
        Me.dgv_OS.ReadOnly = True
        Me.dgv_OS.RowTemplate.Height = 24
        Me.dgv_OS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_OS.Size = New System.Drawing.Size(730, 275)
        Me.dgv_OS.TabIndex = 1
        '
        'OS_Info_Col_0
        '
        Me.OS_Info_Col_0.HeaderText = "Item"
        Me.OS_Info_Col_0.Name = "OS_Info_Col_0"
        Me.OS_Info_Col_0.ReadOnly = True
        '
        'OS_Info_Col_1
        '
        Me.OS_Info_Col_1.HeaderText = "Value"
        Me.OS_Info_Col_1.Name = "OS_Info_Col_1"
        Me.OS_Info_Col_1.ReadOnly = True
        '
        'LinkForm_PcInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(730, 776)
        Me.Controls.Add(Me.pnl_Middle)
        Me.Controls.Add(Me.pnl_Top)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(746, 813)
        Me.Name = "LinkForm_PcInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "情報"
        Me.pnl_Top.ResumeLayout(False)
        Me.pnl_Top.PerformLayout()
        CType(Me.pct_App_Icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Middle.ResumeLayout(False)
        Me.pnl_Middle_Middle.ResumeLayout(False)
        CType(Me.dgv_Hardware, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Middle_Top.ResumeLayout(False)
        CType(Me.dgv_OS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_AppVersion As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnl_Top As Panel
    Friend WithEvents pnl_Middle As Panel
    Friend WithEvents pnl_Middle_Middle As Panel
    Friend WithEvents dgv_Hardware As DataGridView
    Friend WithEvents Hardware_Info_Col_0 As DataGridViewTextBoxColumn
    Friend WithEvents Hardware_Info_Col_1 As DataGridViewTextBoxColumn
    Friend WithEvents pnl_Middle_Top As Panel
    Friend WithEvents dgv_OS As DataGridView
    Friend WithEvents OS_Info_Col_0 As DataGridViewTextBoxColumn
    Friend WithEvents OS_Info_Col_1 As DataGridViewTextBoxColumn
    Friend WithEvents lbl_AppMode As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl_AppName As Label
    Friend WithEvents pct_App_Icon As PictureBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents btn_System_Property As Button
    Friend WithEvents btn_System_Info As Button
    Friend WithEvents btn_Version_Info As Button
End Class
