Imports DalreZa.My

''' <summary>
''' Exercises task entry, saving, input checks, deleting, test starts and scheduled starts in the
''' main window, reading the saved task and log lines back to confirm each step. Most tests fill
''' controls and click buttons. Some call steps directly: the drag-drop handler through reflection,
''' and prc_Launch_Application for a scheduled start. FillMistake and InputCheckMessages are
''' parallel: index i of one sets up a mistake, and the same index of the other is the start of the
''' message expected for it, so the two must change together. Task lines are split on tabs; column 1
''' holds the file or task name and column 2 the memo.
''' </summary>
<Collection("UI")>
Public Class TaskTests

    <Fact>
    Public Sub Typed_url_with_schedule_is_saved_as_row_0_and_comes_back_after_restart()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({Ui.TaskLine("winver.exe", 2, "old")})
                   ' A URL with daily, weekly, monthly and yearly items, all of which must come
                   ' back after a restart.
                   main.cmb_FileName.Text = "http://example.org/manual.html"
                   main.chk_Daily_YN.Checked = True
                   main.rbt_Daily_HourMinutes.Checked = True
                   main.cmb_Daily_Hour.Text = "7"
                   main.cmb_Daily_Minutes.Text = "30"
                   main.cmb_Weekly_DOW_1.Text = "月"
                   main.cmb_Weekly_Hour_1.Text = "9"
                   main.cmb_Monthly_Day_1.Text = "末日"
                   main.cmb_Yearly_Month_1.Text = "12"
                   main.cmb_Yearly_Day_1.Text = "24"
                   ' A memo with quotes, which must come back unchanged.
                   main.txt_Memo.Text = """manual"" page"
                   main.btn_Save_Task.PerformClick()

                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("スケジュールを追加しました"))
                   ' The new task takes row 0, ahead of the old one, with its file in column 1.
                   Assert.Equal("http://example.org/manual.html", main.dgv_Task(1, 0).Value)
                   Assert.Equal(2, Ui.ReadTasks().Length)

                   ' Restarted with Nothing for tasks; the asserts expect the saved URL task to be
                   ' shown with all its items.
                   main = Ui.StartMain(Nothing)
                   Assert.Equal("http://example.org/manual.html", main.cmb_FileName.Text)
                   Assert.Equal({"True", "True", "7", "30"}, {main.chk_Daily_YN.Checked.ToString(), main.rbt_Daily_HourMinutes.Checked.ToString(),
                                                                main.cmb_Daily_Hour.Text, main.cmb_Daily_Minutes.Text})
                   Assert.Equal({"月", "9", "末日", "12", "24", """manual"" page"},
                                {main.cmb_Weekly_DOW_1.Text, main.cmb_Weekly_Hour_1.Text, main.cmb_Monthly_Day_1.Text,
                                 main.cmb_Yearly_Month_1.Text, main.cmb_Yearly_Day_1.Text, main.txt_Memo.Text})

                   ' Saving the shown task again changes it.
                   main.ContextMenu_Show_Dalreza.PerformClick()
                   ' Choosing row 0 shows the saved task, so saving changes it instead of adding,
                   ' and the count stays 2.
                   main.cmb_FileName.SelectedIndex = 0
                   main.txt_Memo.Text = "changed"
                   main.btn_Save_Task.PerformClick()
                   Assert.Contains("スケジュールを修正しました。", Ui.Messages)
                   Assert.Equal(2, Ui.ReadTasks().Length)
                   ' Column 2 of the first saved line is the memo.
                   Assert.Equal("changed", Ui.ReadTasks()(0).Split(ControlChars.Tab)(2))
               End Sub)
    End Sub

    ''' <summary>Fills the fields of one mistake; InputCheckMessages(i) is what cls_Check says of it.</summary>
    Private Shared Sub FillMistake(i As Integer, m As DalreZa.frm_Main)
        Select Case i
            ' 24 and 60 are each one past the largest hour and minute.
            Case 0 : m.cmb_Daily_Hour.Text = "24"
            Case 1 : m.cmb_Daily_Minutes.Text = "60"
            Case 2 : m.cmb_Monthly_Day_2.Text = "32"
            Case 3 : m.cmb_Monthly_Week_N_1.Text = "6"
            Case 4 : m.cmb_Weekly_DOW_2.Text = "X"
            Case 5 : m.cmb_Yearly_Month_3.Text = "13"
            ' a.b is shorter than four characters, and the exe path does not exist.
            Case 6 : m.cmb_FileName.Text = "a.b"
            Case 7 : m.cmb_FileName.Text = "/nowhere/tool.exe"
            Case 8
                ' Daily is checked with the Windows-start choice cleared.
                m.chk_Daily_YN.Checked = True
                m.rbt_Daily_WindowsStart.Checked = False
            Case 9
                ' A time is chosen with only the hour given.
                m.rbt_Daily_HourMinutes.Checked = True
                m.cmb_Daily_Hour.Text = "7"
            ' Week number without a weekday, then a month without a day.
            Case 10 : m.cmb_Monthly_Week_N_2.Text = "2"
            Case 11 : m.cmb_Yearly_Month_1.Text = "5"
            ' A memo with no schedule at all.
            Case 12 : m.txt_Memo.Text = "no schedule"
            ' Pasted text that is not a number.
            Case 13 : m.cmb_Daily_Hour.Text = "x"
            Case 14 : m.cmb_Monthly_Day_1.Text = "x"
            Case 15 : m.cmb_Monthly_Week_N_3.Text = "x"
            Case 16 : m.cmb_Yearly_Month_2.Text = "x"
        End Select
    End Sub

    ''' <summary>
    ''' Matched by index with FillMistake's cases; each entry need only be the start of the message
    ''' shown.
    ''' </summary>
    Private Shared ReadOnly InputCheckMessages() As String = {
        "「時」は", "「分」は", "日を指定するなら", "第 n 曜日を指定するなら", "正しい曜日を入力してください。",
        "月は 1～12", "文字が４文字未満", "選択されているファイルは存在しません", "毎日・指定する場合は",
        "入力にエラーがあります。起動時刻", "入力にエラーがあります。" & vbCr & "第ｎと曜日",
        "入力にエラーがあります。" & vbCr & "月と日", "スケジュールが何も指定されていません",
        "「時」は", "日を指定するなら", "第 n 曜日を指定するなら", "月は 1～12"}

    <Fact>
    Public Sub A_dropped_file_fills_the_file_name_box_and_dalreza_itself_is_refused()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   Dim drop = Sub(file As String)
                                  Dim data As New DataObject(DataFormats.FileDrop, New String() {file})
                                  Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                                  ' The private DragDrop handler is called through reflection with
                                  ' a FileDrop payload holding one path.
                                  GetType(DalreZa.frm_Main).GetMethod("cmb_FileName_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main.cmb_FileName, e})
                              End Sub
                   Dim tool = Path.Combine(Path.GetTempPath(), "tool.exe")
                   File.WriteAllText(tool, "")
                   drop(tool)
                   Assert.Equal(tool, main.cmb_FileName.Text)
                   Assert.True(main.btn_Exec_Test.Enabled)

                   ' Dropping the program's own exe is refused, and the box keeps the file dropped
                   ' before.
                   drop("/opt/DalreZa/DalreZa.exe")
                   Assert.Contains("[DalreZa] 自身をスケジュール登録することはできません。 ", Ui.Messages)
                   Assert.Equal(tool, main.cmb_FileName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Input_check_shows_its_message_and_saves_nothing()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   For i As Integer = 0 To InputCheckMessages.Length - 1
                       ' Each pass starts from cleared schedule items and a valid URL, so only one
                       ' mistake is present; blanking the box first makes the URL assignment a
                       ' change of text.
                       MyProject.Forms.cls_frm_Main.prc_Clear_Schedule_Items()
                       main.cmb_FileName.Text = ""
                       main.cmb_FileName.Text = "http://example.org/check"
                       FillMistake(i, main)
                       Ui.Messages.Clear()
                       main.btn_Save_Task.PerformClick()

                       Dim expected = InputCheckMessages(i)
                       Assert.True(Ui.Messages.Any(Function(m) m.StartsWith(expected)), expected & " <> " & String.Join(" / ", Ui.Messages))
                       ' A failed check must add no task row.
                       Assert.Equal(0, main.dgv_Task.RowCount)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Unlicensed_copy_at_the_limit_refuses_the_task_and_opens_the_licence_order()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({Ui.TaskLine("winver.exe", 6, "月"), Ui.TaskLine("msinfo32.exe", 6, "月"), Ui.TaskLine("sdclt.exe", 6, "月")})
                   Assert.False(main.Is_License_Hold)
                   ' Unlicensed, the limit is 3, which the three tasks already reach.
                   Assert.Equal(3, main.Schedule_Limit)
                   Dim opened As String = Nothing
                   Ui.OnDialog = Sub(f)
                                     ' Records which form opened and closes it.
                                     opened = f.Name
                                     f.Close()
                                 End Sub
                   main.cmb_FileName.Text = "http://example.org/fourth"
                   main.cmb_Weekly_DOW_1.Text = "火"
                   main.btn_Save_Task.PerformClick()

                   Assert.Contains(Ui.Messages, Function(m) m.Contains("3 件に制限されています"))
                   Assert.Equal("frm_License_Order", opened)
                   ' The fourth task is not saved.
                   Assert.Equal(3, Ui.ReadTasks().Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub Test_start_and_delete()
        Ui.Run(Sub()
                   Dim script As String = Path.Combine(Ui.DataFolder, "..", "touch-test.sh")
                   Dim marker As String = script & ".ran"
                   ' The script creates a marker file, so the test start can be seen to have run.
                   File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
                   Process.Start("chmod", "+x """ & script & """").WaitForExit()
                   Dim main = Ui.ShowMain({Ui.TaskLine(script, 6, "月"), Ui.TaskLine("winver.exe", 6, "火")})

                   main.btn_Exec_Test.PerformClick()
                   ' The start runs apart from the click, so the test waits for the marker.
                   Ui.WaitUntil(Function() File.Exists(marker))
                   Assert.True(File.Exists(marker))

                   ' Deleting the shown first task leaves the winver task, which the fields then
                   ' show.
                   main.btn_Delete_Task.PerformClick()
                   Assert.Contains(Ui.Messages, Function(m) m.EndsWith("このタスクを削除しますか？"))
                   Assert.Equal(1, main.dgv_Task.RowCount)
                   Assert.Equal("winver.exe", main.cmb_FileName.Text)
                   Assert.Equal("火", main.cmb_Weekly_DOW_1.Text)
                   Assert.Equal(1, Ui.ReadTasks().Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub A_program_named_in_upper_case_is_saved_and_test_started_with_its_arguments()
        Ui.Run(Sub()
                   ' An upper-case name ending in .EXE, made executable, that writes its first
                   ' argument to the marker.
                   Dim program As String = Path.Combine(Ui.DataFolder, "..", "ECHO-ARGS.EXE")
                   Dim marker As String = program & ".ran"
                   Directory.CreateDirectory(Ui.DataFolder)
                   File.WriteAllText(program, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & marker & "'" & vbLf)
                   Process.Start("chmod", "+x """ & program & """").WaitForExit()
                   Dim main = Ui.ShowMain({})
                   ' The box holds the path followed by one argument.
                   main.cmb_FileName.Text = program & " first"
                   main.cmb_Weekly_DOW_1.Text = "月"
                   main.btn_Save_Task.PerformClick()
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("スケジュールを追加しました"))

                   main.btn_Exec_Test.PerformClick()
                   Ui.WaitUntil(Function() File.Exists(marker))
                   ' The argument must reach the program as its first parameter.
                   Assert.Equal("first", File.ReadAllText(marker).Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub Each_system_task_is_saved_with_its_preset_and_starts_its_windows_tool()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   ' Saves the first three system tasks, each with its preset schedule.
                   For i As Integer = 0 To 2
                       main.btn_Open_SystemTask.PerformClick()
                       main.cmb_SystemTask.SelectedIndex = i
                       main.btn_Save_Task.PerformClick()
                   Next
                   Dim tasks = Ui.ReadTasks().Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
                   Assert.Equal({"復元ポイントの作成（システムの保護）", "ディスク クリーンアップ", "Windows Update"}, tasks.Select(Function(t) t(1)).ToArray())
                   ' The third task's columns 12 and 13 hold 2 and 水, and the first two tasks hold
                   ' 末日 in column 9.
                   Assert.Equal({"2", "水"}, {tasks(2)(12), tasks(2)(13)})
                   Assert.Equal({"末日", "末日"}, {tasks(0)(9), tasks(1)(9)})

                   ' Each of the four starts its Windows tool (the stand-ins on PATH) and logs it.
                   main.dgv_Task.Rows.Insert(0)
                   ' A fourth row carries the fourth system task's name.
                   main.dgv_Task.Item(1, 0).Value = main.cmb_SystemTask.Items(3).ToString()
                   ' Each row gets columns 0 and 2 cleared and ○ in column 3, the value the due
                   ' tasks in the later tests carry in that column.
                   For r As Integer = 0 To 3
                       main.dgv_Task.Item(0, r).Value = ""
                       main.dgv_Task.Item(2, r).Value = ""
                       main.dgv_Task.Item(3, r).Value = "○"
                   Next
                   main.cmb_FileName.Text = ""
                   MyProject.Forms.cls_frm_Main.prc_Launch_Application()
                   Assert.Equal({"起動：Windows Update", "起動：ディスク クリーンアップ", "起動：復元ポイントの作成（システムの保護）", "起動：バックアップと復元"},
                                Ui.ReadLog().Select(Function(l) l.Split(ControlChars.Tab)(3)).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub Scheduled_url_start_is_judged_by_the_task_not_the_file_name_box()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({Ui.TaskLine("http://example.org/due", 3, "○")})
                   ' With the box empty, the start can depend only on the due task row.
                   main.cmb_FileName.Text = ""
                   MyProject.Forms.cls_frm_Main.prc_Launch_Application()

                   ' Column 3 of the first log line is the start result.
                   Assert.Equal("起動 URL", Ui.ReadLog()(0).Split(ControlChars.Tab)(3))
                   Assert.Equal("http://example.org/due", Ui.OpenedLink("http://example.org/due"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Scheduled_start_of_a_document_hands_it_to_the_desktop_opener()
        Ui.Run(Sub()
                   Dim document As String = Path.Combine(Ui.DataFolder, "notes.txt")
                   Directory.CreateDirectory(Ui.DataFolder)
                   File.WriteAllText(document, "notes")
                   Ui.ShowMain({Ui.TaskLine(document, 3, "○")})
                   MyProject.Forms.cls_frm_Main.prc_Launch_Application()

                   ' A document is handed to the opener instead of being run, and it is logged as
                   ' a success.
                   Assert.Equal(document, Ui.OpenedLink(document))
                   Assert.Equal("起動：成功", Ui.ReadLog()(0).Split(ControlChars.Tab)(3))
               End Sub)
    End Sub

End Class
