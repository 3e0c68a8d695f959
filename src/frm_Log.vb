Imports DalreZa.cls_DGV

Public Class frm_Log

    ''' <summary>
    ''' ログ一覧からエクスポート画面を開いている間 True。frm_Export が閉じるときにこの一覧を再表示する
    ''' </summary>
    Public Is_frmLog_Opened As Boolean

    ''' <summary>
    ''' 表示されるたびに（エクスポート画面から戻ったときも）今のログで一覧を作り直す
    ''' </summary>
    Private Sub frm_Log_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged also fires on hiding, and the rebuild is skipped then.
        If Not Visible Then Exit Sub

        '----- Log
        Call cls_DGV.prc_Prepare_dgv_Log_Copied()

        ' Removing row 0 once per counted row empties the grid, because each removal shifts the
        ' remaining rows up.
        For i As Integer = 0 To dgv_Log_Copied.RowCount - 1
            dgv_Log_Copied.Rows.RemoveAt(0)
        Next

        For i_Row As Integer = 0 To frm_Main.dgv_Log.RowCount - 1
            dgv_Log_Copied.Rows.Add()
            For i_Col As Integer = 0 To frm_Main.dgv_Log.ColumnCount - 1
                ' Cells are copied by position, so column i of the main log fills column i here.
                dgv_Log_Copied(i_Col, i_Row).Value = frm_Main.dgv_Log(i_Col, i_Row).Value
            Next
        Next
        dgv_Log_Copied.ClearSelection()

        ' The count is formatted with separators. For example, 1234 rows shows "1,234 件".
        lbl_Log_Count.Text = frm_Main.dgv_Log.RowCount.ToString("#,##0 件")

    End Sub

    Private Sub btn_Export_Click(sender As Object, e As EventArgs) Handles btn_Export.Click

        Is_frmLog_Opened = True
        Me.Visible = False
        ' An export form already on screen is brought to the front. Otherwise it opens modally.
        If frm_Export.Visible Then frm_Export.Activate() Else frm_Export.ShowDialog()

    End Sub

End Class
