' Fills the schedule editor's combo boxes, keeps its buttons and panels in step with the chosen
' file, and keeps the task rows in dgv_Task, saving them through cls_DGV.prc_Output_TSV_Schedule
' after every add, change or delete. Most members work on the form through frm_Main, and its flags
' carry state between them: Is_Ignore_Event is raised while controls are set from code, and
' Is_Exec_Test decides whether prc_Start_Process writes a log row. prc_Launch_Application walks
' every task row, tests its once, weekly, monthly and yearly columns in a fixed order, and passes
' the first match to prc_Start_Process. That method chooses how to start the target: as a system
' tool, a URL, a shortcut or batch file, a program with arguments, or an existing file. The
' monthlyDay_* and yearlyDay_* fields are filled for one row just before that row is compared, so
' the helper must run first.
Imports System.IO
Public Class cls_frm_Main : Inherits frm_Main
  ''' <summary>
  ''' Indexed by the DayOfWeek value, so the order must stay Sunday (0) through Saturday (6).
  ''' </summary>
  Private aryDOW() As String = {"日", "月", "火", "水", "木", "金", "土"}
  ''' <summary>
  ''' The leading "" is the "no choice" entry; the other twelve are 5-minute steps from 0 to 55.
  ''' </summary>
  Private aryMinutes() As String = {"", "0", "5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"}
  Public dgvRow As Integer
  ''' <summary>
  ''' Day numbers for monthly columns 9 to 11 of the row being checked, with 末日 already turned into
  ''' this month's length. An empty cell becomes 0.
  ''' </summary>
  Private monthlyDay_1, monthlyDay_2, monthlyDay_3 As Integer
  ''' <summary>
  ''' The same for yearly day columns 19, 21 and 23, where 末日 is resolved against the month in the
  ''' paired column.
  ''' </summary>
  Private yearlyDay_1, yearlyDay_2, yearlyDay_3 As Integer


  ''' <summary>
  ''' Each of the six weekday combos gets a blank entry and then the seven names. Items are only
  ''' appended, so a second call would duplicate every entry.
  ''' </summary>
  Public Sub prc_Set_Combo_DayOfWeek()
    With frm_Main
      .cmb_Weekly_DOW_1.Items.Add("")
      .cmb_Weekly_DOW_2.Items.Add("")
      .cmb_Weekly_DOW_3.Items.Add("")
      .cmb_Monthly_DOW_1.Items.Add("")
      .cmb_Monthly_DOW_2.Items.Add("")
      .cmb_Monthly_DOW_3.Items.Add("")

      For i As Integer = 0 To 6
        Dim myDate As New DateTime
        Select Case i
          ' 3 to 9 January 2016 run from Sunday to Saturday, so DayOfWeek yields 0 to 6 in turn
          ' and each list starts with 日.
          Case 0 : myDate = #1/3/2016#
          Case 1 : myDate = #1/4/2016#
          Case 2 : myDate = #1/5/2016#
          Case 3 : myDate = #1/6/2016#
          Case 4 : myDate = #1/7/2016#
          Case 5 : myDate = #1/8/2016#
          Case 6 : myDate = #1/9/2016#
        End Select

        Dim dow As Integer = myDate.DayOfWeek
        .cmb_Weekly_DOW_1.Items.Add(aryDOW(dow))
        .cmb_Weekly_DOW_2.Items.Add(aryDOW(dow))
        .cmb_Weekly_DOW_3.Items.Add(aryDOW(dow))
        .cmb_Monthly_DOW_1.Items.Add(aryDOW(dow))
        .cmb_Monthly_DOW_2.Items.Add(aryDOW(dow))
        .cmb_Monthly_DOW_3.Items.Add(aryDOW(dow))
      Next
    End With

  End Sub
  ''' <summary>
  ''' Months are added as the strings "1" to "12" after a blank. The launch check compares the
  ''' stored month with system_Month.ToString, so the text must stay unpadded.
  ''' </summary>
  Public Sub prc_Set_Combo_Month()

    frm_Main.cmb_Yearly_Month_1.Items.Add("")
    frm_Main.cmb_Yearly_Month_2.Items.Add("")
    frm_Main.cmb_Yearly_Month_3.Items.Add("")
    For i As Integer = 1 To 12
      frm_Main.cmb_Yearly_Month_1.Items.Add(i.ToString)
      frm_Main.cmb_Yearly_Month_2.Items.Add(i.ToString)
      frm_Main.cmb_Yearly_Month_3.Items.Add(i.ToString)

    Next
  End Sub
  ''' <summary>
  ''' Days 1 to 31 follow a blank, then 末日. A fixed 31 is compared as stored, while 末日 is turned
  ''' into the month's real length when the launch check runs.
  ''' </summary>
  Public Sub prc_Set_Combo_Day()
    With frm_Main
      .cmb_Monthly_Day_1.Items.Add("")
      .cmb_Monthly_Day_2.Items.Add("")
      .cmb_Monthly_Day_3.Items.Add("")
      .cmb_Yearly_Day_1.Items.Add("")
      .cmb_Yearly_Day_2.Items.Add("")
      .cmb_Yearly_Day_3.Items.Add("")
      For i As Integer = 1 To 31
        .cmb_Monthly_Day_1.Items.Add(i.ToString)
        .cmb_Monthly_Day_2.Items.Add(i.ToString)
        .cmb_Monthly_Day_3.Items.Add(i.ToString)
        .cmb_Yearly_Day_1.Items.Add(i.ToString)
        .cmb_Yearly_Day_2.Items.Add(i.ToString)
        .cmb_Yearly_Day_3.Items.Add(i.ToString)
      Next
      .cmb_Monthly_Day_1.Items.Add("末日")
      .cmb_Monthly_Day_2.Items.Add("末日")
      .cmb_Monthly_Day_3.Items.Add("末日")
      .cmb_Yearly_Day_1.Items.Add("末日")
      .cmb_Yearly_Day_2.Items.Add("末日")
      .cmb_Yearly_Day_3.Items.Add("末日")
    End With

  End Sub
  ''' <summary>
  ''' Hours 0 to 23 are stored unpadded; fnc_hhmm pads them to two digits before comparing.
  ''' </summary>
  Public Sub prc_Set_Combo_Hour()
    With frm_Main
      .cmb_Daily_Hour.Items.Add("")
      .cmb_Weekly_Hour_1.Items.Add("")
      .cmb_Weekly_Hour_2.Items.Add("")
      .cmb_Weekly_Hour_3.Items.Add("")
      For i As Integer = 0 To 23
        .cmb_Daily_Hour.Items.Add(i.ToString)
        .cmb_Weekly_Hour_1.Items.Add(i.ToString)
        .cmb_Weekly_Hour_2.Items.Add(i.ToString)
        .cmb_Weekly_Hour_3.Items.Add(i.ToString)
      Next
    End With

  End Sub
  ''' <summary>
  ''' Only the daily minute combo is filled here.
  ''' </summary>
  Public Sub prc_Set_Combo_Minutes()
    For i As Integer = 0 To aryMinutes.Length - 1
      frm_Main.cmb_Daily_Minutes.Items.Add(aryMinutes(i))
    Next

  End Sub
  ''' <summary>
  ''' Is_Ignore_Event is True only while these controls are reset. It goes back to False at the end.
  ''' </summary>
  Public Sub prc_Initialize_frmMain_Control()
    frm_Main.Is_Ignore_Event = True
    With frm_Main
      ' With no file chosen, editing, delete and save are switched off; otherwise their state is
      ' left as it was.
      If .cmb_FileName.Text = "" Then
        .grp_Schedule_Items.Enabled = False
        .btn_Delete_Task.Enabled = False
        .btn_Save_Task.Enabled = False
      End If


      .chk_Daily_YN.Checked = False
      .rbt_Daily_WindowsStart.Enabled = False
      .rbt_Daily_WindowsStart.Checked = False
      .rbt_Daily_HourMinutes.Enabled = False
      .rbt_Daily_HourMinutes.Checked = False
      .cmb_Daily_Hour.Text = ""

      .btn_Open_File.BackColor = frm_Main.color_Prompt
      .btn_Open_SystemTask.BackColor = frm_Main.color_Prompt
      .btn_Save_Task.BackColor = frm_Main.color_Default
      .lbl_Msg_Middle.Text = .Default_lbl_Middle_Msg

      .cmb_SystemTask.Visible = False
      ' The message label takes the X position of the hidden system-task combo.
      ' prc_Open_SystemTask moves it to the right of the combo when the combo is shown.
      .lbl_Msg_Middle.Location = New Point(.cmb_SystemTask.Location.X, .lbl_Msg_Middle.Location.Y)
    End With
    frm_Main.Is_Ignore_Event = False
  End Sub
  Public Sub prc_Open_File()
    With frm_Main
      .cmb_SystemTask.Visible = False
      .lbl_Msg_Middle.Location = New Point(.cmb_SystemTask.Location.X, .lbl_Msg_Middle.Location.Y)

      With .OpenFileDialog
        .Filter = "すべてのファイル (*.*)|*.*|実行ファイル (*.exe)|*.exe|ショートカット (*.lnk)|*.lnk"
        .Title = "自動起動するファイルの選択"
        .FileName = "ファイル選択"
      End With

      'ダイアログボックスを表示する
      If .OpenFileDialog.ShowDialog() = DialogResult.OK Then
        ' Any path that contains "dalreza" in any case after its first character is refused.
        If .OpenFileDialog.FileName.IndexOf("dalreza", StringComparison.OrdinalIgnoreCase) > 0 Then
          MessageBox.Show("[DalreZa] 自身をスケジュール登録することはできません。 ", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Exit Sub
        Else

          ' The clear runs first because prc_Clear_Schedule_Items disables save, delete and test.
          ' The lines after it switch them back on; in the other order the buttons would stay
          ' disabled.
          prc_Clear_Schedule_Items()
          .cmb_FileName.Text = .OpenFileDialog.FileName
          .cmb_FileName.ForeColor = Color.Black
          .grp_Schedule_Items.Enabled = True
          .btn_Open_File.BackColor = frm_Main.color_Default
          .btn_Delete_Task.Enabled = True
          .btn_Save_Task.Enabled = True
          .btn_Exec_Test.Enabled = True
          .btn_Save_Task.BackColor = frm_Main.color_Default
        End If

      End If

    End With

  End Sub
  ''' <summary>
  ''' A toggle: each call either hides the system-task combo and returns the label to its place, or
  ''' shows the combo opened with nothing selected.
  ''' </summary>
  Public Sub prc_Open_SystemTask()

    With frm_Main
      If .cmb_SystemTask.Visible Then
        .cmb_SystemTask.Visible = False
        .lbl_Msg_Middle.Visible = True
        .lbl_Msg_Middle.Location = New Point(.cmb_SystemTask.Location.X, .lbl_Msg_Middle.Location.Y)

      Else
        .cmb_SystemTask.Visible = True

        .cmb_SystemTask.Select()
        ' Index -1 leaves no entry preselected, so the user must pick one from the opened list.
        .cmb_SystemTask.SelectedIndex = -1
        .cmb_SystemTask.DroppedDown = True
        .grp_Schedule_Items.Enabled = True
        .lbl_Msg_Middle.Visible = False
        .lbl_Msg_Middle.Location = New Point(.cmb_SystemTask.Location.X + .cmb_SystemTask.Width + 5, .lbl_Msg_Middle.Location.Y)
      End If
    End With
  End Sub

  ''' <summary>
  ''' Is_Exec_Test is True only during this one start. That makes prc_Start_Process skip the log
  ''' rows, and for a .lnk file its Catch shows a message box instead.
  ''' </summary>
  Public Sub prc_Exec_Test()
    If frm_Main.cmb_FileName.Text.Length = 0 Then
      frm_Main.btn_Save_Task.Enabled = False
      MessageBox.Show("ファイルを選択してください。", "DalreZa")
      Exit Sub
    End If
    frm_Main.Is_Exec_Test = True
    prc_Start_Process(frm_Main.cmb_FileName.Text, "起動テスト")
    frm_Main.Is_Exec_Test = False
  End Sub
  Public Sub prc_Delete_Task()

    If frm_Main.cmb_FileName.Text.Length = 0 Then
      MessageBox.Show("ファイルを選択してください。", "DalreZa")
      Exit Sub
    End If

    With frm_Main
      ' Deleting needs the current text to match a saved task; otherwise nothing is removed.
      If cls_Function.fnc_Is_Exist_Schedule(.cmb_FileName.Text) = False Then
        MessageBox.Show("このファイルは登録されていません。", "DalreZa")
        Exit Sub
      End If

      ' The second button, No, is the default, so pressing Enter keeps the task.
      If MessageBox.Show(.cmb_FileName.Text & vbCr & "このタスクを削除しますか？",
                         "DalreZa",
                         MessageBoxButtons.YesNo,
                         MessageBoxIcon.Question,
                         MessageBoxDefaultButton.Button2) = DialogResult.No Then
        Exit Sub
      End If
      ' The row index comes from cls_Function.fnc_Index_of_Schedule for the same file name that
      ' was just confirmed to exist.
      .dgv_Task.Rows.RemoveAt(cls_Function.fnc_Index_of_Schedule(.cmb_FileName.Text))

      ' The combo list is rebuilt from the remaining rows before the count and the TSV output, so
      ' all three reflect the row already removed.
      prc_Create_cmb_FileName()
      prc_Clear_Schedule_Items()
      prc_Display_Task_Count()
      cls_DGV.prc_Output_TSV_Schedule()

      ' With no rows left, the file box shows the default prompt and both open buttons get the
      ' prompt colour again.
      If .dgv_Task.RowCount = 0 Then
        .cmb_FileName.Text = .Default_FileName_Msg
        .btn_Open_File.BackColor = .color_Prompt
        .btn_Open_SystemTask.BackColor = .color_Prompt
        .btn_Save_Task.BackColor = .color_Default
      Else

        ' Column 1 holds the file name, so the newest task, at row 0, becomes current.
        .cmb_FileName.Text = .dgv_Task.Item(1, 0).Value.ToString
        cls_DGV.prc_Get_dgv_Task()
        .btn_Open_File.BackColor = .color_Default
        .btn_Open_SystemTask.BackColor = .color_Default
        .btn_Save_Task.BackColor = .color_Default
        .btn_Delete_Task.Enabled = True
      End If
    End With
  End Sub
  ''' <summary>
  ''' An existing file name updates its row. A new name is added directly when a licence is held,
  ''' and otherwise only while the unlicensed row count is under Schedule_Limit.
  ''' </summary>
  Public Sub prc_Save_Schedule()
    If frm_Main.cmb_FileName.Text.Length = 0 Then
      MessageBox.Show("ファイルを選択してください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Hand)
      frm_Main.btn_Exec_Test.Enabled = False
      frm_Main.btn_Save_Task.Enabled = False
      Exit Sub
    End If
    frm_Main.Is_Exec_Test = False

    If cls_Function.fnc_Is_Exist_Schedule(frm_Main.cmb_FileName.Text) Then
      '登録済
      prc_Modify_Task()
      frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default

    Else
      'ライセンスを持つものはOK
      If frm_Main.Is_License_Hold Then
        prc_Add_Task()
        prc_Display_Task_Count()

        prc_Create_cmb_FileName()

      Else ' ライセンス未登録でタスク数制限をしている。
        Dim rowCnt As Integer = frm_Main.dgv_Task.RowCount
        ' Select Case True runs the first case whose condition is True. With Schedule_Limit 5: 4
        ' rows adds a fifth; 5 rows shows the limit message and clears the name; 7 rows is trimmed
        ' to 5 and nothing is added.
        Select Case True
          Case rowCnt < frm_Main.Schedule_Limit
            prc_Add_Task()
            prc_Display_Task_Count()

            prc_Create_cmb_FileName()

          Case rowCnt = frm_Main.Schedule_Limit
            MessageBox.Show("ライセンスが登録されていない場合、" & vbCr &
                            "登録できるスケジュールは " & frm_Main.Schedule_Limit.ToString & " 件に制限されています。" & vbCr & vbCr &
                            frm_Main.Schedule_Limit.ToString & " 件を超えてスケジュールを登録する場合は、ライセンスをご購入ください。",
                            "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Clicks the licence-order menu item from code, which runs its Click handler.
            Menu_Option_License_Order.PerformClick()

            frm_Main.cmb_FileName.Text = ""
            frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default

          Case rowCnt > frm_Main.Schedule_Limit
            prc_Restrict_Task_Count()
            prc_Display_Task_Count()

            prc_Create_cmb_FileName()
            frm_Main.cmb_FileName.Text = ""
        End Select
      End If
    End If
  End Sub
  ''' <summary>
  ''' Adds the new task at index 0, so the newest task is always at the top and is the one shown
  ''' after saving.
  ''' </summary>
  Private Sub prc_Add_Task()

    frm_Main.dgv_Task.Rows.Insert(0)

    ' Column 0 holds the last launch date. It starts empty so the first check in
    ' prc_Launch_Application does not treat the new task as already started today.
    frm_Main.dgv_Task.Item(0, 0).Value = ""
    cls_DGV.prc_Set_dgv_Task_Row(0)
    cls_DGV.prc_Output_TSV_Schedule()

    With frm_Main
      ' The name is read back from column 1 after cls_DGV.prc_Set_dgv_Task_Row has filled the row.
      .cmb_FileName.Text = frm_Main.dgv_Task.Item(1, 0).Value.ToString
      .btn_Exec_Test.Enabled = True
      .btn_Save_Task.Enabled = True
      .cmb_SystemTask.Visible = False
      .lbl_Msg_Middle.Location = New Point(.cmb_SystemTask.Location.X, .lbl_Msg_Middle.Location.Y)
      .btn_Save_Task.BackColor = frm_Main.color_Default
      .btn_Exec_Test.BackColor = frm_Main.color_Default
    End With

    MessageBox.Show("スケジュールを追加しました。" & vbCr & vbCr &
                    "［起動テスト］を行っていないなら" & vbCr &
                  "［起動テスト］で動作を確認してください。",
                  "DalreZa")

  End Sub

  ''' <summary>
  ''' Finds the first row whose column 1 text exactly equals the combo text, rewrites that row and
  ''' saves the TSV. Later rows with the same name are left unchanged.
  ''' </summary>
  Private Sub prc_Modify_Task()

    For i As Integer = 0 To frm_Main.dgv_Task.RowCount - 1
      If frm_Main.dgv_Task.Item(1, i).Value.ToString = frm_Main.cmb_FileName.Text Then
        cls_DGV.prc_Set_dgv_Task_Row(i)
        cls_DGV.prc_Output_TSV_Schedule()

        frm_Main.cmb_FileName.Text = frm_Main.dgv_Task.Item(1, i).Value.ToString

        MessageBox.Show("スケジュールを修正しました。", "DalreZa")
        Exit For
      End If
    Next

  End Sub
  ''' <summary>
  ''' Rebuilds the file-name list from column 1 in row order, with Is_Ignore_Event raised for the
  ''' whole rebuild.
  ''' </summary>
  Public Sub prc_Create_cmb_FileName()
    frm_Main.Is_Ignore_Event = True
    With frm_Main
      ' The loop bound is read once, and removing index 0 that many times empties the list.
      For i As Integer = 0 To .cmb_FileName.Items.Count - 1
        .cmb_FileName.Items.RemoveAt(0)
      Next

      For i As Integer = 0 To .dgv_Task.RowCount - 1
        .cmb_FileName.Items.Add(.dgv_Task.Item(1, i).Value)
      Next
    End With
    ' When there are rows, the first one becomes current; an empty grid leaves the text as it was.
    If frm_Main.dgv_Task.RowCount > 0 Then
      frm_Main.cmb_FileName.Text = frm_Main.dgv_Task.Item(1, 0).Value.ToString
    End If
    frm_Main.Is_Ignore_Event = False
  End Sub
  ''' <summary>
  ''' Repeatedly removes the row at index Schedule_Limit, so the rows kept are 0 to limit-1, which
  ''' are the newest because new tasks are inserted at the top. Example: limit 3 with 5 rows removes
  ''' index 3 twice. Nothing is written to the TSV here.
  ''' </summary>
  Public Sub prc_Restrict_Task_Count()
    With frm_Main
      If .dgv_Task.RowCount > .Schedule_Limit Then
        Do Until .dgv_Task.RowCount = .Schedule_Limit
          .dgv_Task.Rows.RemoveAt(.Schedule_Limit)
        Loop
      End If
    End With
  End Sub
  ''' <summary>
  ''' Resets every schedule field to blank and disables the daily sub-controls and the save, delete
  ''' and test buttons. The weekly, monthly and yearly combos keep their enabled state and only lose
  ''' their text.
  ''' </summary>
  Public Sub prc_Clear_Schedule_Items()
    With frm_Main
      .Is_Ignore_Event = True
      ' Layout is suspended for the whole reset and resumed only after the last control has
      ' changed.
      .grp_Schedule_Items.SuspendLayout()
      .chk_Daily_YN.Enabled = True
      .chk_Daily_YN.Checked = False
      .rbt_Daily_WindowsStart.Enabled = False
      .rbt_Daily_WindowsStart.Checked = False
      .rbt_Daily_HourMinutes.Enabled = False
      .rbt_Daily_HourMinutes.Checked = False
      .cmb_Daily_Hour.Enabled = False
      .cmb_Daily_Hour.Text = ""
      .cmb_Daily_Minutes.Enabled = False
      .cmb_Daily_Minutes.Text = ""
      .cmb_Weekly_Hour_1.Text = ""
      .cmb_Weekly_Hour_2.Text = ""
      .cmb_Weekly_Hour_3.Text = ""
      .cmb_Weekly_DOW_1.Text = ""
      .cmb_Weekly_DOW_2.Text = ""
      .cmb_Weekly_DOW_3.Text = ""
      .cmb_Monthly_Day_1.Text = ""
      .cmb_Monthly_Day_2.Text = ""
      .cmb_Monthly_Day_3.Text = ""
      .cmb_Monthly_Week_N_1.Text = ""
      .cmb_Monthly_DOW_1.Text = ""
      .cmb_Monthly_Week_N_2.Text = ""
      .cmb_Monthly_DOW_2.Text = ""
      .cmb_Monthly_Week_N_3.Text = ""
      .cmb_Monthly_DOW_3.Text = ""
      .cmb_Yearly_Month_1.Text = ""
      .cmb_Yearly_Day_1.Text = ""
      .cmb_Yearly_Month_2.Text = ""
      .cmb_Yearly_Day_2.Text = ""
      .cmb_Yearly_Month_3.Text = ""
      .cmb_Yearly_Day_3.Text = ""
      .txt_Memo.Text = ""
      .btn_Save_Task.BackColor = frm_Main.color_Default


      .btn_Save_Task.Enabled = False
      .btn_Delete_Task.Enabled = False
      .btn_Exec_Test.Enabled = False
      .grp_Schedule_Items.ResumeLayout()

      .Is_Ignore_Event = False
    End With
  End Sub
  ''' <summary>
  ''' The counterpart of prc_Clear_Schedule_Items: it enables every field in the schedule group,
  ''' including the daily sub-controls that the clear disabled.
  ''' </summary>
  Public Sub prc_Enable_Schedule_Items()
    frm_Main.grp_Schedule_Items.SuspendLayout()
    With frm_Main
      .grp_Schedule_Items.Enabled = True
      .chk_Daily_YN.Enabled = True
      .rbt_Daily_WindowsStart.Enabled = True
      .rbt_Daily_HourMinutes.Enabled = True
      .cmb_Daily_Hour.Enabled = True
      .cmb_Daily_Minutes.Enabled = True
      .cmb_Weekly_DOW_1.Enabled = True
      .cmb_Weekly_DOW_2.Enabled = True
      .cmb_Weekly_DOW_3.Enabled = True
      .cmb_Weekly_Hour_1.Enabled = True
      .cmb_Weekly_Hour_2.Enabled = True
      .cmb_Weekly_Hour_3.Enabled = True
      .cmb_Monthly_Day_1.Enabled = True
      .cmb_Monthly_Day_2.Enabled = True
      .cmb_Monthly_Day_3.Enabled = True
      .cmb_Monthly_Week_N_1.Enabled = True
      .cmb_Monthly_Week_N_2.Enabled = True
      .cmb_Monthly_Week_N_3.Enabled = True
      .cmb_Monthly_DOW_1.Enabled = True
      .cmb_Monthly_DOW_2.Enabled = True
      .cmb_Monthly_DOW_3.Enabled = True
      .cmb_Yearly_Month_1.Enabled = True
      .cmb_Yearly_Day_1.Enabled = True
      .cmb_Yearly_Month_2.Enabled = True
      .cmb_Yearly_Day_2.Enabled = True
      .cmb_Yearly_Month_3.Enabled = True
      .cmb_Yearly_Day_3.Enabled = True
      .txt_Memo.Enabled = True
    End With
    frm_Main.grp_Schedule_Items.ResumeLayout()
  End Sub
  ''' <summary>
  ''' Shows the row count in blue, or in red when there is no licence and the count equals
  ''' Schedule_Limit exactly. An empty grid replaces the text with タスク未登録 in red.
  ''' </summary>
  Public Sub prc_Display_Task_Count()

    With frm_Main
      .lbl_Task_Count.Text = "登録 " & .dgv_Task.RowCount.ToString & " 件"
      If frm_Main.Is_License_Hold Then
        .lbl_Task_Count.ForeColor = Color.Blue
      Else

        If .dgv_Task.RowCount = .Schedule_Limit Then
          .lbl_Task_Count.ForeColor = Color.Red
        Else
          .lbl_Task_Count.ForeColor = Color.Blue
        End If
      End If

      If .dgv_Task.RowCount = 0 Then
        .lbl_Task_Count.Text = "タスク未登録"
        frm_Main.lbl_Task_Count.ForeColor = Color.Red
      Else
        ' As a side effect, this selects the newest task, from row 0, as the current file.
        .cmb_FileName.Text = frm_Main.dgv_Task.Item(1, 0).Value.ToString
      End If
      .btn_Save_Task.BackColor = frm_Main.color_Default
    End With
  End Sub

  ''' <summary>
  ''' A row that starts in any check gets today's date in column 0, so the check below skips it for
  ''' the rest of the day. The checks run in order: column 3, the once time in 4 and 5, weekly,
  ''' monthly by day, monthly by week, then yearly. The first match wins.
  ''' </summary>
  Public Sub prc_Launch_Application()
    For i As Integer = 0 To frm_Main.dgv_Task.RowCount - 1

      'check1 同じ日にすでに起動済み

      If frm_Main.dgv_Task.Item(0, i).Value.ToString = frm_Main.system_YMD Then Continue For

      ' Column 2 is the memo passed to the log.
      Dim myMemo As String = frm_Main.dgv_Task.Item(2, i).Value.ToString
      Dim myHHmm As String

      '起動済み判定（起動済み、　起動する、　or　日付は今日だが起動しない）

      'check2 休止期間内
      If frm_Main.dgv_Task.Item(3, i).Value.ToString.Length > 0 Then

        ' The date written here is what the first check compares with system_YMD on later passes,
        ' so the two formats must match for the skip to work.
        frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
        prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)
        Continue For

      End If

      'check3 一度だけ実行

      If frm_Main.dgv_Task.Item(4, i).Value.ToString.Length > 0 _
      AndAlso frm_Main.dgv_Task.Item(5, i).Value.ToString.Length > 0 Then

        ' Hour and minute become one number: 7 and 30 give 730, and 09:05 now gives 905. If this
        ' check does not start the row, it falls through to the weekly check below.
        Dim myHHmm_Once As Integer = _
          CInt(frm_Main.dgv_Task.Item(4, i).Value.ToString) _
          * 100 + CInt(frm_Main.dgv_Task.Item(5, i).Value.ToString)

        Dim myHHmm_Now As Integer = _
          CInt(Date.Now.ToString("HH")) * 100 _
          + CInt(Date.Now.ToString("mm"))


        ' With the setting on, any time at or after the set time starts the task (905 >= 730).
        ' Otherwise only the exact minute 730 does, so a pass that misses that minute does not
        ' start it.
        If My.Settings.Is_Launch_after_FixedTime = True Then

          If myHHmm_Now >= myHHmm_Once Then
            frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
            prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)
            Continue For

          End If
        Else

          If myHHmm_Now = myHHmm_Once Then
            frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
            prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)
            Continue For

          End If
        End If
      End If


      'check4 毎日実行

      If frm_Main.dgv_Task.Item(6, i).Value.ToString = frm_Main.system_WOD _
        AndAlso fnc_hhmm(frm_Main.dgv_Task.Item(26, i).Value) = "" _
      OrElse frm_Main.dgv_Task.Item(7, i).Value.ToString = frm_Main.system_WOD _
        AndAlso fnc_hhmm(frm_Main.dgv_Task.Item(27, i).Value) = "" _
      OrElse frm_Main.dgv_Task.Item(8, i).Value.ToString = frm_Main.system_WOD _
        AndAlso fnc_hhmm(frm_Main.dgv_Task.Item(28, i).Value) = "" Then

        ' Reached when a weekday column 6 to 8 equals system_WOD and its paired hour column 26 to
        ' 28 is empty. AndAlso binds tighter than OrElse, so each day/hour pair is tested as a
        ' unit.
        frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
        prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)

      Else

        ' HHmm gives, for example, "0930". fnc_hhmm turns an hour of "9" into "0900", so a weekly
        ' task with an hour starts only during minute 00 of that hour.
        myHHmm = Date.Now.ToString("HHmm")
        If frm_Main.dgv_Task.Item(6, i).Value.ToString = frm_Main.system_WOD _
          AndAlso fnc_hhmm(frm_Main.dgv_Task.Item(26, i).Value) = myHHmm _
        OrElse frm_Main.dgv_Task.Item(7, i).Value.ToString = frm_Main.system_WOD _
          AndAlso fnc_hhmm(frm_Main.dgv_Task.Item(27, i).Value) = myHHmm _
        OrElse frm_Main.dgv_Task.Item(8, i).Value.ToString = frm_Main.system_WOD _
          AndAlso fnc_hhmm(frm_Main.dgv_Task.Item(28, i).Value) = myHHmm Then

          frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
          prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)

        Else

          'Check5 毎月実行
          prc_Get_Monthly_LastDayOfMonth(i)

          ' The fields were just filled for row i; an empty cell gives 0, and 末日 gives this
          ' month's length.
          If monthlyDay_1 = frm_Main.system_Day _
          OrElse monthlyDay_2 = frm_Main.system_Day _
          OrElse monthlyDay_3 = frm_Main.system_Day Then

            frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
            prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)

          Else

            ' Pairs 12/13, 14/15 and 16/17 hold a week number and a weekday. Both are compared as
            ' strings with system_Week_N and system_WOD, and both parts of a pair must match.
            If frm_Main.dgv_Task.Item(12, i).Value.ToString = frm_Main.system_Week_N.ToString _
        AndAlso frm_Main.dgv_Task.Item(13, i).Value.ToString = frm_Main.system_WOD _
    OrElse frm_Main.dgv_Task.Item(14, i).Value.ToString = frm_Main.system_Week_N.ToString _
        AndAlso frm_Main.dgv_Task.Item(15, i).Value.ToString = frm_Main.system_WOD _
    OrElse frm_Main.dgv_Task.Item(16, i).Value.ToString = frm_Main.system_Week_N.ToString _
        AndAlso frm_Main.dgv_Task.Item(17, i).Value.ToString = frm_Main.system_WOD Then


              frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
              prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)

            Else

              'Check6 毎年実行
              prc_Get_Yearly_LastDayOfMonth(i)

              ' Month columns 18, 20 and 22 are paired with the yearly days resolved just above.
              ' Both the month and the day must match today.
              If frm_Main.dgv_Task.Item(18, i).Value.ToString = frm_Main.system_Month.ToString _
          AndAlso yearlyDay_1 = frm_Main.system_Day _
      OrElse frm_Main.dgv_Task.Item(20, i).Value.ToString = frm_Main.system_Month.ToString _
          AndAlso yearlyDay_2 = frm_Main.system_Day _
      OrElse frm_Main.dgv_Task.Item(22, i).Value.ToString = frm_Main.system_Month.ToString _
          AndAlso yearlyDay_3 = frm_Main.system_Day Then

                frm_Main.dgv_Task.Item(0, i).Value = Date.Now.ToString("yyyy年MM月dd日")
                prc_Start_Process(frm_Main.dgv_Task.Item(1, i).Value.ToString, myMemo)


              Else

                '起動せず
              End If
            End If

          End If

        End If

      End If

    Next

  End Sub

  ''' <summary>
  ''' For each of columns 9 to 11: an empty cell gives 0, 末日 gives Date.DaysInMonth for the current
  ''' year and month (29 in February 2024), and other text is converted to Integer by VB's implicit
  ''' conversion.
  ''' </summary>
  Private Sub prc_Get_Monthly_LastDayOfMonth(myRow As Integer)
    With frm_Main
      If .dgv_Task.Item(9, myRow).Value.ToString.Length = 0 Then
        monthlyDay_1 = 0
      Else
        If .dgv_Task.Item(9, myRow).Value.ToString = "末日" Then
          monthlyDay_1 = Date.DaysInMonth(Date.Now.Year, Date.Now.Month)
        Else
          monthlyDay_1 = .dgv_Task.Item(9, myRow).Value.ToString
        End If
      End If
      If .dgv_Task.Item(10, myRow).Value.ToString.Length = 0 Then
        monthlyDay_2 = 0

      Else
        If .dgv_Task.Item(10, myRow).Value.ToString = "末日" Then
          monthlyDay_2 = Date.DaysInMonth(Date.Now.Year, Date.Now.Month)
        Else
          monthlyDay_2 = .dgv_Task.Item(10, myRow).Value.ToString
        End If
      End If

      If .dgv_Task.Item(11, myRow).Value.ToString.Length = 0 Then
        monthlyDay_3 = 0
      Else
        If .dgv_Task.Item(11, myRow).Value.ToString = "末日" Then
          monthlyDay_3 = Date.DaysInMonth(Date.Now.Year, Date.Now.Month)
        Else
          monthlyDay_3 = .dgv_Task.Item(11, myRow).Value.ToString
        End If
      End If

    End With
  End Sub
  Private Sub prc_Get_Yearly_LastDayOfMonth(myRow As Integer)
    With frm_Main
      If .dgv_Task.Item(19, myRow).Value.ToString.Length = 0 Then
        yearlyDay_1 = 0
      Else
        If .dgv_Task.Item(19, myRow).Value.ToString = "末日" Then
          ' 末日 takes its length from the row's own month in column 18: with month "2" in 2023 it
          ' gives 28, and with "4" it gives 30.
          yearlyDay_1 = Date.DaysInMonth(Date.Now.Year, .dgv_Task.Item(18, myRow).Value.ToString)
        Else
          yearlyDay_1 = .dgv_Task.Item(19, myRow).Value.ToString
        End If
      End If
      If .dgv_Task.Item(21, myRow).Value.ToString.Length = 0 Then
        yearlyDay_2 = 0

      Else
        If .dgv_Task.Item(21, myRow).Value.ToString = "末日" Then
          yearlyDay_2 = Date.DaysInMonth(Date.Now.Year, .dgv_Task.Item(20, myRow).Value.ToString)
        Else
          yearlyDay_2 = .dgv_Task.Item(21, myRow).Value.ToString
        End If
      End If

      If .dgv_Task.Item(23, myRow).Value.ToString.Length = 0 Then
        yearlyDay_3 = 0
      Else
        If .dgv_Task.Item(23, myRow).Value.ToString = "末日" Then
          yearlyDay_3 = Date.DaysInMonth(Date.Now.Year, .dgv_Task.Item(22, myRow).Value.ToString)
        Else
          yearlyDay_3 = .dgv_Task.Item(23, myRow).Value.ToString
        End If
      End If

    End With
  End Sub

  ''' <summary>
  ''' Entries 0 to 3 of cmb_SystemTask name built-in tools and are matched by exact text before any
  ''' URL or file handling. Outside a test, each starts, logs and returns.
  ''' </summary>
  Private Sub prc_Start_Process(prmFileName As String, prmMemo As String)

    Try
      Dim Proc As New Process
      If prmFileName = frm_Main.cmb_SystemTask.Items(0).ToString Then
        ' The setting value "10" opens the Windows Update page through the ms-settings URI; any
        ' other value opens it through control.exe.
        Select Case My.Settings.OS_Version
          Case Is = "10"
            Process.Start("ms-settings:windowsupdate")

          Case Else
            Process.Start("control.exe", "/name Microsoft.WindowsUpdate")

        End Select
        If frm_Main.Is_Exec_Test = False Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動：Windows Update")
          Exit Sub

        End If
      End If
      If prmFileName = frm_Main.cmb_SystemTask.Items(1).ToString Then
        Process.Start("cleanmgr.exe")
        If frm_Main.Is_Exec_Test = False Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動：ディスク クリーンアップ")
          Exit Sub
        End If
      End If
      If prmFileName = frm_Main.cmb_SystemTask.Items(2).ToString Then
        Process.Start("SystemPropertiesProtection.exe")
        If frm_Main.Is_Exec_Test = False Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動：復元ポイントの作成（システムの保護）")
          Exit Sub
        End If
      End If
      If prmFileName = frm_Main.cmb_SystemTask.Items(3).ToString Then
        Process.Start("sdclt.exe")
        If frm_Main.Is_Exec_Test = False Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動：バックアップと復元")
          Exit Sub
        End If
      End If

      ' Whether the URL opened decides the log text, 起動 URL or 失敗 URL.
      If cls_Function.fnc_is_URL(prmFileName) Then
        If cls_Function.fnc_Open_File_or_URL(prmFileName) Then '起動に成功
          If frm_Main.Is_Exec_Test = False Then
            frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動 URL")
            Exit Sub
          End If
        Else
          If frm_Main.Is_Exec_Test = False Then
            frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "失敗 URL")
            Exit Sub
          End If
        End If
        ' A test start of a URL ends here too: the URL is started once.
        Exit Sub
      End If

      ' The extension is the last four characters in lower case, or ".exe" for a program followed by
      ' arguments. A name shorter than four characters throws here and ends in the Catch.
      Dim fileExt As String = prmFileName.Substring(prmFileName.Length - 4, 4).ToLower
      If prmFileName.ToLower.Contains(".exe ") Then fileExt = ".exe"

      Dim FilePath As String
      Select Case fileExt
        Case ".lnk", ".bat"
          Proc.StartInfo.FileName = prmFileName
        Case ".exe"
          ' The name is split at the first ".exe", in any case. Any text after it is passed as Arguments.
          Dim iExtension As Integer = prmFileName.ToLower.IndexOf(".exe")
          ' Example: "C:\app\tool.exe -q" gives FilePath "C:\app\tool.exe" and Arguments " -q",
          ' including the leading space.
          FilePath = prmFileName.Substring(0, iExtension + 4)
          Dim iAppArg As Integer = FilePath.Length
          ' When nothing follows .exe, the whole name is the program and no arguments are set.
          If iAppArg = prmFileName.Length Then
            Proc.StartInfo.FileName = prmFileName
          Else
            Dim arg As String = prmFileName.Substring(iAppArg, prmFileName.Length - iAppArg)
            Proc.StartInfo.FileName = FilePath
            Proc.StartInfo.Arguments = arg
          End If

        Case Else
          Proc.StartInfo.FileName = prmFileName

      End Select

      ' Process.Start returns False when no new process is started, for example when an existing
      ' one is reused. This is logged as a duplicate launch. A file that exists opens as a document
      ' does, through the desktop's opener when Mono's shell-execute refuses it.
      If If(File.Exists(prmFileName), cls_Function.fnc_Open_File_or_URL(prmFileName), Proc.Start()) Then
        ' Outside a test, a start that returns True is logged as 起動：成功; in test mode nothing is
        ' logged.
        If frm_Main.Is_Exec_Test = False Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動：成功")
          Exit Sub
        End If
      Else ' 起動に失敗（起動済みアプリ）

        If frm_Main.Is_Exec_Test = False Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動：app 二重")
          Exit Sub
        End If
      End If
    Catch ex As System.Exception
      'JPEGファイルのように、拡張子で関連アプリケーションが登録されていないもので
      'Startを実行すると、FileNotFoundExceptionとなるので注意

      Dim extension As String = Path.GetExtension(prmFileName)

      ' In test mode only a failed .lnk shows a message; any other failure passes silently.
      ' Outside a test every failure is logged, and anything that is not a .lnk is recorded as a
      ' user cancellation.
      If frm_Main.Is_Exec_Test Then
        If extension.ToLower = ".lnk" Then
          MessageBox.Show("リンクファイル（*.lnk）が開けません。" & vbCr &
                          "下のメッセージを北窓舎までご報告ください。" & vbCr &
                          "ファイル名=" & frm_Main.cmb_FileName.Text & vbCr &
                          ex.Message, "DalreZa 例外発生")
        End If
      Else
        If extension.ToLower = ".lnk" Then
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動せず：Link ファイル")
        Else
          frm_Main.prc_Insert_dgv_Log_Row(prmFileName, prmMemo, "起動せず：ユーザーによるキャンセル")
        End If
      End If

    End Try

  End Sub
  ''' <summary>
  ''' Turns an hour cell into HHmm with minutes 00: "7" gives "0700" and "15" gives "1500".
  ''' </summary>
  Private Function fnc_hhmm(hour As String) As String
    ' No hour gives "", which the weekly check reads as "weekday only".
    If hour.Length = 0 Then Return ""
    If hour.Length = 1 Then

      hour = "0" & hour
    End If

    Return hour & "00"
  End Function

  ''' <summary>
  ''' Select(0, 0) puts the caret at the start with nothing selected, so no combo shows highlighted
  ''' text.
  ''' </summary>
  Public Sub prc_Clear_Selection()
    With frm_Main

      .cmb_Daily_Hour.Select(0, 0)
      .cmb_Daily_Minutes.Select(0, 0)
      .cmb_Weekly_Hour_1.Select(0, 0)
      .cmb_Weekly_Hour_2.Select(0, 0)
      .cmb_Weekly_Hour_3.Select(0, 0)
      .cmb_Weekly_DOW_1.Select(0, 0)
      .cmb_Weekly_DOW_2.Select(0, 0)
      .cmb_Weekly_DOW_3.Select(0, 0)
      .cmb_Monthly_Day_1.Select(0, 0)
      .cmb_Monthly_Day_2.Select(0, 0)
      .cmb_Monthly_Day_3.Select(0, 0)
      .cmb_Monthly_Week_N_1.Select(0, 0)
      .cmb_Monthly_Week_N_2.Select(0, 0)
      .cmb_Monthly_Week_N_3.Select(0, 0)
      .cmb_Monthly_DOW_1.Select(0, 0)
      .cmb_Monthly_DOW_2.Select(0, 0)
      .cmb_Monthly_DOW_3.Select(0, 0)
      .cmb_Yearly_Month_1.Select(0, 0)
      .cmb_Yearly_Month_2.Select(0, 0)
      .cmb_Yearly_Month_3.Select(0, 0)
      .cmb_Yearly_Day_1.Select(0, 0)
      .cmb_Yearly_Day_2.Select(0, 0)
      .cmb_Yearly_Day_3.Select(0, 0)
    End With
  End Sub
End Class
