<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Export))
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.grp_Format = New System.Windows.Forms.GroupBox()
        Me.rbt_TSV = New System.Windows.Forms.RadioButton()
        Me.rbt_HTML = New System.Windows.Forms.RadioButton()
        Me.rbt_XML = New System.Windows.Forms.RadioButton()
        Me.rbt_CSV = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmb_YearMonth = New System.Windows.Forms.ComboBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grp_Period = New System.Windows.Forms.GroupBox()
        Me.lbl_Target_Count = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp_Format.SuspendLayout()
        Me.grp_Period.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Export
        '
        Me.btn_Export.BackColor = System.Drawing.Color.Cornsilk
        Me.btn_Export.Location = New System.Drawing.Point(317, 230)
        Me.btn_Export.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(60, 26)
        Me.btn_Export.TabIndex = 3
        Me.btn_Export.Text = "実行"
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'grp_Format
        '
        Me.grp_Format.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grp_Format.Controls.Add(Me.rbt_TSV)
        Me.grp_Format.Controls.Add(Me.rbt_HTML)
        Me.grp_Format.Controls.Add(Me.rbt_XML)
        Me.grp_Format.Controls.Add(Me.rbt_CSV)
        Me.grp_Format.Location = New System.Drawing.Point(17, 95)
        Me.grp_Format.Margin = New System.Windows.Forms.Padding(2)
        Me.grp_Format.Name = "grp_Format"
        Me.grp_Format.Padding = New System.Windows.Forms.Padding(2)
        Me.grp_Format.Size = New System.Drawing.Size(360, 120)
        Me.grp_Format.TabIndex = 1
        Me.grp_Format.TabStop = False
        Me.grp_Format.Text = "エクスポートするファイル形式"
        '
        'rbt_TSV
        '
        Me.rbt_TSV.AutoSize = True
        Me.rbt_TSV.Location = New System.Drawing.Point(190, 30)
        Me.rbt_TSV.Margin = New System.Windows.Forms.Padding(2)
        Me.rbt_TSV.Name = "rbt_TSV"
        Me.rbt_TSV.Size = New System.Drawing.Size(122, 19)
        Me.rbt_TSV.TabIndex = 1
        Me.rbt_TSV.TabStop = True
        Me.rbt_TSV.Text = "TSV（タブ区切り）"
        Me.ToolTip1.SetToolTip(Me.rbt_TSV, "TSV形式（タブ区切り）でエクスポートします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "拡張子は txt です。")
        Me.rbt_TSV.UseVisualStyleBackColor = True
        '
        'rbt_HTML
        '
        Me.rbt_HTML.AutoSize = True
        Me.rbt_HTML.Location = New System.Drawing.Point(30, 90)
        Me.rbt_HTML.Margin = New System.Windows.Forms.Padding(2)
        Me.rbt_HTML.Name = "rbt_HTML"
        Me.rbt_HTML.Size = New System.Drawing.Size(59, 19)
        Me.rbt_HTML.TabIndex = 3
        Me.rbt_HTML.TabStop = True
        Me.rbt_HTML.Text = "HTML"
        Me.ToolTip1.SetToolTip(Me.rbt_HTML, "HTML形式（HyperText Markup Language）でエクスポートします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "拡張子は html です。")
        Me.rbt_HTML.UseVisualStyleBackColor = True
        '
        'rbt_XML
        '
        Me.rbt_XML.AutoSize = True
        Me.rbt_XML.Location = New System.Drawing.Point(30, 60)
        Me.rbt_XML.Margin = New System.Windows.Forms.Padding(2)
        Me.rbt_XML.Name = "rbt_XML"
        Me.rbt_XML.Size = New System.Drawing.Size(50, 19)
        Me.rbt_XML.TabIndex = 2
        Me.rbt_XML.TabStop = True
        Me.rbt_XML.Text = "XML"
        Me.ToolTip1.SetToolTip(Me.rbt_XML, "XML形式（eXtensible Markup Language）でエクスポートします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "拡張子は xml です。")
        Me.rbt_XML.UseVisualStyleBackColor = True
        '
        'rbt_CSV
        '
        Me.rbt_CSV.AutoSize = True
        Me.rbt_CSV.Location = New System.Drawing.Point(30, 30)
        Me.rbt_CSV.Margin = New System.Windows.Forms.Padding(2)
        Me.rbt_CSV.Name = "rbt_CSV"
        Me.rbt_CSV.Size = New System.Drawing.Size(132, 19)
        Me.rbt_CSV.TabIndex = 0
        Me.rbt_CSV.TabStop = True
        Me.rbt_CSV.Text = "CSV（カンマ区切り）"
        Me.ToolTip1.SetToolTip(Me.rbt_CSV, "CSV形式（カンマ区切り）でエクスポートします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "拡張子は csv です。")
        Me.rbt_CSV.UseVisualStyleBackColor = True
        '
        'cmb_YearMonth
        '
        Me.cmb_YearMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_YearMonth.FormattingEnabled = True
        Me.cmb_YearMonth.Location = New System.Drawing.Point(121, 26)
        Me.cmb_YearMonth.Name = "cmb_YearMonth"
        Me.cmb_YearMonth.Size = New System.Drawing.Size(100, 23)
        Me.cmb_YearMonth.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmb_YearMonth, "エクスポートする年月（～まで）を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定した年月の末日までがエクスポート対象となります。")
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'grp_Period
        '
        Me.grp_Period.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grp_Period.Controls.Add(Me.lbl_Target_Count)
        Me.grp_Period.Controls.Add(Me.Label2)
        Me.grp_Period.Controls.Add(Me.cmb_YearMonth)
        Me.grp_Period.Controls.Add(Me.Label1)
        Me.grp_Period.Location = New System.Drawing.Point(17, 20)
        Me.grp_Period.Name = "grp_Period"
        Me.grp_Period.Size = New System.Drawing.Size(360, 60)
        Me.grp_Period.TabIndex = 0
        Me.grp_Period.TabStop = False
        Me.grp_Period.Text = "エクスポート対象"
        '
        'lbl_Target_Count
        '
        Me.lbl_Target_Count.AutoSize = True
        Me.lbl_Target_Count.ForeColor = System.Drawing.Color.Red
        Me.lbl_Target_Count.Location = New System.Drawing.Point(260, 30)
        Me.lbl_Target_Count.Name = "lbl_Target_Count"
        Me.lbl_Target_Count.Size = New System.Drawing.Size(106, 15)
        Me.lbl_Target_Count.TabIndex = 3
        Me.lbl_Target_Count.Text = "lbl_Target_Count"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "まで"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "最も古いものから"
        '
        'frm_Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(390, 267)
        Me.Controls.Add(Me.grp_Period)
        Me.Controls.Add(Me.grp_Format)
        Me.Controls.Add(Me.btn_Export)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Export"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ログ エクスポート"
        Me.grp_Format.ResumeLayout(False)
        Me.grp_Format.PerformLayout()
        Me.grp_Period.ResumeLayout(False)
        Me.grp_Period.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents grp_Format As System.Windows.Forms.GroupBox
    Friend WithEvents rbt_HTML As System.Windows.Forms.RadioButton
    Friend WithEvents rbt_XML As System.Windows.Forms.RadioButton
    Friend WithEvents rbt_CSV As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dgv_wsh As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents rbt_TSV As RadioButton
    Friend WithEvents grp_Period As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmb_YearMonth As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_Target_Count As Label
End Class
