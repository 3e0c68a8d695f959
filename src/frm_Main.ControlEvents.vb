' Wires the main form's input controls to keep schedule fields consistent, restrict what can be
' typed, move focus along each row and accept a file by drag and drop. Edits to the monthly
' week-number, yearly month and memo fields go through prc_Button_Color_Prompt, which highlights
' the save button and enables the task buttons. The shared Is_Ignore_Event flag lets programmatic
' clears pass without going down that path again. Dragging files over pnl_Main or cmb_FileName
' shows a picture box with the first file's associated icon at the cursor and tints the target,
' but only a drop on cmb_FileName takes the path. Panel drag-leave, both drops and Escape all end
' in prc_Initialize_DD, which restores the resting look.
Imports System.IO
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    '　コントロールイベント処理
    '-------------------------------------------------------------------------------
    Private Sub cmb_Monthly_Week_N_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Monthly_Week_N_1.TextChanged,
                                                                                                            cmb_Monthly_Week_N_2.TextChanged,
                                                                                                            cmb_Monthly_Week_N_3.TextChanged
        ' Changes made while the flag is raised are skipped entirely, so they neither clear a
        ' paired field nor highlight the save button.
        If Is_Ignore_Event = True Then
            Return
        End If

        ' All three rows are checked whatever the sender, and an empty week number forces its
        ' day-of-week box empty. For example, clearing cmb_Monthly_Week_N_2 blanks
        ' cmb_Monthly_DOW_2, while rows 1 and 3 keep their values unless their own week numbers
        ' are empty.
        If cmb_Monthly_Week_N_1.Text.Length = 0 Then
            ' The flag is raised around the clear so any handler testing Is_Ignore_Event ignores
            ' this programmatic change, then lowered at once so later user edits are handled
            ' again.
            Is_Ignore_Event = True
            cmb_Monthly_DOW_1.Text = ""
            Is_Ignore_Event = False
        End If
        If cmb_Monthly_Week_N_2.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Monthly_DOW_2.Text = ""
            Is_Ignore_Event = False
        End If
        If cmb_Monthly_Week_N_3.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Monthly_DOW_3.Text = ""
            Is_Ignore_Event = False
        End If

        Call prc_Button_Color_Prompt()
    End Sub

    ''' <summary>
    ''' Same rule for the yearly rows: a blank month leaves no day behind, and all three rows are
    ''' checked on any month change.
    ''' </summary>
    Private Sub cmb_Yearly_Month_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Yearly_Month_1.TextChanged,
                                                                                                          cmb_Yearly_Month_2.TextChanged,
                                                                                                          cmb_Yearly_Month_3.TextChanged
        If Is_Ignore_Event = True Then
            Return
        End If

        If cmb_Yearly_Month_1.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Yearly_Day_1.Text = ""
            Is_Ignore_Event = False
        End If
        If cmb_Yearly_Month_2.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Yearly_Day_2.Text = ""
            Is_Ignore_Event = False
        End If
        If cmb_Yearly_Month_3.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Yearly_Day_3.Text = ""
            Is_Ignore_Event = False
        End If

        Call prc_Button_Color_Prompt()
    End Sub

    Private Sub txt_Memo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Memo.TextChanged
        Call prc_Button_Color_Prompt()
    End Sub
    ''' <summary>
    ''' Marks the task as edited: the save button takes color_Prompt and the test, save and delete
    ''' buttons are enabled. Nothing here turns them back, so this state holds until other code
    ''' changes it.
    ''' </summary>
    Private Sub prc_Button_Color_Prompt()
        btn_Save_Task.BackColor = color_Prompt
        btn_Exec_Test.Enabled = True
        btn_Save_Task.Enabled = True
        btn_Delete_Task.Enabled = True
    End Sub
    ''' <summary>
    ''' Suppressing every key press means no typed character reaches these combos, so their text
    ''' changes only by list selection or by code.
    ''' </summary>
    Private Sub cmb_KeyDown(ByVal sender As Object,
                            ByVal e As System.Windows.Forms.KeyEventArgs) _
                                   Handles cmb_Weekly_DOW_1.KeyDown,
                                           cmb_Weekly_DOW_2.KeyDown,
                                           cmb_Weekly_DOW_3.KeyDown,
                                           cmb_Monthly_DOW_1.KeyDown,
                                           cmb_Monthly_DOW_2.KeyDown,
                                           cmb_Monthly_DOW_3.KeyDown,
                                           cmb_SystemTask.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cmb_Numeric_Only_KeyPress(sender As Object,
                                          e As System.Windows.Forms.KeyPressEventArgs) _
                                                 Handles cmb_Monthly_Day_1.KeyPress, cmb_Monthly_Day_2.KeyPress, cmb_Monthly_Day_3.KeyPress,
                                                         cmb_Monthly_Week_N_1.KeyPress, cmb_Monthly_Week_N_2.KeyPress, cmb_Monthly_Week_N_3.KeyPress,
                                                         cmb_Yearly_Day_1.KeyPress, cmb_Yearly_Day_2.KeyPress, cmb_Yearly_Day_3.KeyPress,
                                                         cmb_Yearly_Month_1.KeyPress, cmb_Yearly_Month_2.KeyPress, cmb_Yearly_Month_3.KeyPress,
                                                         cmb_Weekly_Hour_1.KeyPress, cmb_Weekly_Hour_2.KeyPress, cmb_Weekly_Hour_3.KeyPress,
                                                         cmb_Daily_Hour.KeyPress, cmb_Daily_Minutes.KeyPress
        ' The character is rejected first and accepted again only if it passes the test below. For
        ' example, '7' and backspace get through, while 'a', '-' or a space are dropped. Keys such
        ' as Delete raise no KeyPress and are not affected.
        e.Handled = True
        If (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) _
        OrElse e.KeyChar = vbBack Then ' 0～9と、バックスペースの場合は、
            e.Handled = False                       ' 評価しない
        End If
    End Sub
    ''' <summary>
    ''' Focus moves on to the paired field once a non-empty item is chosen, guiding entry through
    ''' the row. The same pattern follows for the weekly, monthly and yearly rows.
    ''' </summary>
    Private Sub cmb_Daily_Hour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Daily_Hour.SelectedIndexChanged
        If cmb_Daily_Hour.Text.Length > 0 Then
            cmb_Daily_Minutes.Select()
        End If
    End Sub

    Private Sub cmb_Weekly_DOW_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Weekly_DOW_1.SelectedIndexChanged
        If cmb_Weekly_DOW_1.Text.Length > 0 Then
            cmb_Weekly_Hour_1.Select()
        End If
    End Sub

    Private Sub cmb_Weekly_DOW_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Weekly_DOW_2.SelectedIndexChanged
        If cmb_Weekly_DOW_2.Text.Length > 0 Then
            cmb_Weekly_Hour_2.Select()
        End If
    End Sub

    Private Sub cmb_Weekly_DOW_3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Weekly_DOW_3.SelectedIndexChanged
        If cmb_Weekly_DOW_3.Text.Length > 0 Then
            cmb_Weekly_Hour_3.Select()
        End If
    End Sub

    Private Sub cmb_Monthly_Week_N_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Monthly_Week_N_1.SelectedIndexChanged
        If cmb_Monthly_Week_N_1.Text.Length > 0 Then
            cmb_Monthly_DOW_1.Select()
        End If
    End Sub

    Private Sub cmb_Monthly_Week_N_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Monthly_Week_N_2.SelectedIndexChanged
        If cmb_Monthly_Week_N_2.Text.Length > 0 Then
            cmb_Monthly_DOW_2.Select()
        End If
    End Sub

    Private Sub cmb_Monthly_Week_N_3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Monthly_Week_N_3.SelectedIndexChanged
        If cmb_Monthly_Week_N_3.Text.Length > 0 Then
            cmb_Monthly_DOW_3.Select()
        End If
    End Sub

    Private Sub cmb_Yearly_Month_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Yearly_Month_1.SelectedIndexChanged
        If cmb_Yearly_Month_1.Text.Length > 0 Then
            cmb_Yearly_Day_1.Select()
        End If
    End Sub

    Private Sub cmb_Yearly_Month_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Yearly_Month_2.SelectedIndexChanged
        If cmb_Yearly_Month_2.Text.Length > 0 Then
            cmb_Yearly_Day_2.Select()
        End If
    End Sub

    Private Sub cmb_Yearly_Month_3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Yearly_Month_3.SelectedIndexChanged
        If cmb_Yearly_Month_3.Text.Length > 0 Then
            cmb_Yearly_Day_3.Select()
        End If
    End Sub

    ''' <summary>
    ''' A drag is accepted only if every dragged path is an existing file. A single folder or
    ''' missing path exits early, leaving e.Effect at its default so no drop is offered and the
    ''' colors stay unchanged.
    ''' </summary>
    Private Sub cmb_FileName_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles cmb_FileName.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim fileNames() As String = e.Data.GetData(DataFormats.FileDrop)
            '//すべてファイルなら受け入れる
            Dim path As String
            For Each path In fileNames
                If Not File.Exists(path) Then Exit Sub
            Next
            '//コピーOKのカーソルに変更
            e.Effect = DragDropEffects.Copy

            cmb_FileName.BackColor = Color.GreenYellow
            lbl_Msg_Middle.Text = "・・・・・・　ドロップできます　・・・・・・"
        End If
    End Sub

    ''' <summary>
    ''' This runs repeatedly while the mouse moves, so the icon box follows the cursor. Its position
    ''' is the screen cursor converted to the form's client coordinates.
    ''' </summary>
    Private Sub cmb_FileName_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles cmb_FileName.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim fileNames() As String = e.Data.GetData(DataFormats.FileDrop)
            '//すべてファイルなら受け入れる
            Dim path As String
            For Each path In fileNames
                If Not File.Exists(path) Then Exit Sub
            Next
            '//コピーOKのカーソルに変更
            e.Effect = DragDropEffects.Copy
            '//D&DマウスのLocationを取得
            Dim loc As Point = Me.PointToClient(Cursor.Position)

            ' The icon is extracted again from the first path on each DragOver, and only after the
            ' existence check above has passed for every path.
            pct_DalreZa.Location = loc
            '//アイコンを抽出
            Call prc_Get_IconImage(fileNames(0))
            pct_DalreZa.Visible = True

        End If
    End Sub

    Private Sub cmb_FileName_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles cmb_FileName.DragDrop
        ' Only the first dropped path is used; any others are ignored.
        Dim fileNames() As String = e.Data.GetData(DataFormats.FileDrop)

        ' Any full path containing "dalreza" after its first character is refused,
        ' case-insensitively, including in folder names. For example, "C:\Tools\DalreZa.exe" gives
        ' index 9.
        If fileNames(0).IndexOf("dalreza", StringComparison.OrdinalIgnoreCase) > 0 Then
            ' A refused path leaves cmb_FileName and the schedule fields untouched.
            MessageBox.Show("[DalreZa] 自身をスケジュール登録することはできません。 ",
                            "DalreZa",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            Call prc_Initialize_DD()
        Else
            cmb_FileName.Text = fileNames(0)
            ' The schedule fields are cleared through the My.Forms default instance of
            ' cls_frm_Main rather than Me. Only the test button is enabled here, not save or
            ' delete.
            My.Forms.cls_frm_Main.prc_Clear_Schedule_Items()
            btn_Exec_Test.Enabled = True
            Call prc_Initialize_DD()
        End If
    End Sub
    ''' <summary>
    ''' Dropping over the panel is allowed so the cursor shows no refusal, but the panel only guides
    ''' the user. Its drop handler stores nothing, and the yellow label and field point to where the
    ''' file must go.
    ''' </summary>
    Private Sub pnl_Main_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pnl_Main.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim fileNames() As String = e.Data.GetData(DataFormats.FileDrop)
            '//すべてファイルなら受け入れる
            Dim path As String
            For Each path In fileNames
                If Not File.Exists(path) Then Exit Sub
            Next
            '//コピーOKのカーソルに変更
            e.Effect = DragDropEffects.Copy
            lbl_Msg_Middle.Text = "　▲▲　ファイル名の場所にドロップしてください　▲▲　"
            lbl_Msg_Middle.BackColor = Color.Yellow
            cmb_FileName.BackColor = Color.Yellow

            '//D&DマウスのLocationを取得
            Dim loc As Point = Me.PointToClient(Cursor.Position)

            pct_DalreZa.Location = loc
            '//アイコンを抽出
            Call prc_Get_IconImage(fileNames(0))
            pct_DalreZa.Visible = True

        End If
    End Sub

    Private Sub pnl_Main_DragLeave(sender As Object, e As EventArgs) Handles pnl_Main.DragLeave
        Call prc_Initialize_DD()
    End Sub

    ''' <summary>
    ''' A drop here only clears the drag visuals; the file is not taken.
    ''' </summary>
    Private Sub pnl_Main_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles pnl_Main.DragDrop
        Call prc_Initialize_DD()
    End Sub

    ''' <summary>
    ''' Escape on the form or panel restores the resting look without touching the file name or the
    ''' schedule.
    ''' </summary>
    Private Sub Escape_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown,
                                                                                                          pnl_Main.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            Call prc_Initialize_DD()
        End If
    End Sub
    ''' <summary>
    ''' Restores the resting state that the drag handlers change: the default middle message, a
    ''' transparent label, a hidden icon box and the Cornsilk file-name background. Calling it
    ''' repeatedly gives the same result.
    ''' </summary>
    Private Sub prc_Initialize_DD()
        lbl_Msg_Middle.Text = Default_lbl_Middle_Msg
        lbl_Msg_Middle.BackColor = Color.Transparent
        pct_DalreZa.Visible = False
        cmb_FileName.BackColor = Color.Cornsilk
    End Sub

    ''' <summary>
    ''' Called on every DragOver, so each mouse move creates a new icon and bitmap. Callers have
    ''' already confirmed the path exists, which matters because ExtractAssociatedIcon throws for a
    ''' missing file.
    ''' </summary>
    Private Sub prc_Get_IconImage(fileName As String)
        ' シェルに関連付けられたアイコンを取得する
        Dim myIcon As Icon = Icon.ExtractAssociatedIcon(fileName)

        ' The icon and the image it replaces are released.
        If pct_DalreZa.BackgroundImage IsNot Nothing Then pct_DalreZa.BackgroundImage.Dispose()
        ' ToBitmap makes a separate image, so the icon can be disposed straight after.
        pct_DalreZa.BackgroundImage = myIcon.ToBitmap()
        myIcon.Dispose()

    End Sub

End Class
