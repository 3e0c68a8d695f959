Imports DalreZa.cls_DGV

Public Class frm_Task

    Private Sub frm_Task_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '----- Schedule
        Call cls_DGV.prc_Prepare_dgv_Task_Copied()

        For i As Integer = 0 To dgv_Task_Copied.RowCount - 1
            ' Index 0 each time, because the remaining rows shift up.
            dgv_Task_Copied.Rows.RemoveAt(0)
        Next

        For i_Row As Integer = 0 To frm_Main.dgv_Task.RowCount - 1
            dgv_Task_Copied.Rows.Add()
            For i_Col As Integer = 0 To frm_Main.dgv_Task.ColumnCount - 1
                ' Cells are copied by position, so frm_Main.dgv_Task must not have more than these
                ' 29 columns.
                dgv_Task_Copied(i_Col, i_Row).Value = frm_Main.dgv_Task(i_Col, i_Row).Value
            Next
        Next
        dgv_Task_Copied.ClearSelection()

    End Sub

End Class
