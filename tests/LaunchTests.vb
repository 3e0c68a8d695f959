Imports DalreZa.My

<Collection("UI")>
Public Class LaunchTests

    ''' <summary>
    ''' A row counts as started when its column 0 equals this value; it is fixed once, when the
    ''' class is first used.
    ''' </summary>
    Private Shared ReadOnly Today As String = DateTime.Now.ToString("yyyy年MM月dd日")

    ''' <summary>Adds a task row to the running program's grid, as task.TSV would hold it.</summary>
    Private Shared Sub AddTask(main As DalreZa.frm_Main, ParamArray cells() As Object)
        ' cells run in pairs of column index and value, as the calls below pass them, such as 4
        ' then the hour and 5 then the minute.
        Dim fields = Ui.TaskLine("winver.exe", cells).Split(ControlChars.Tab)
        Dim row = main.dgv_Task.Rows.Add()
        For c As Integer = 0 To fields.Length - 1
            main.dgv_Task(c, row).Value = fields(c)
        Next
        ' Column 1 gets the row index appended, so each row holds a different value there: row 3
        ' gets "winver.exe 3".
        main.dgv_Task(1, row).Value = "winver.exe " & row
    End Sub

    ''' <summary>Runs the scheduled start once and tells, row by row, which tasks started.</summary>
    Private Shared Function Started(main As DalreZa.frm_Main) As Boolean()
        ' The launch routine is called directly, not through the timer; a row still holding
        ' today's date from an earlier call also counts as started.
        MyProject.Forms.cls_frm_Main.prc_Launch_Application()
        Return Enumerable.Range(0, main.dgv_Task.RowCount).Select(Function(r) CStr(main.dgv_Task(0, r).Value) = Today).ToArray()
    End Function

    <Fact>
    Public Sub Launch_timer_starts_a_due_task_once_and_logs_it_and_leaves_a_task_not_due()
        Ui.Run(Sub()
                   Dim script As String = Path.Combine(Ui.DataFolder, "due-task.sh")
                   Dim marker As String = script & ".ran"
                   Directory.CreateDirectory(Ui.DataFolder)
                   File.Delete(marker)
                   ' Each run of the script appends one line to the marker file, so its line count
                   ' is the number of starts.
                   File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ran >> '" & marker & "'" & vbLf)
                   Process.Start("chmod", "+x """ & script & """").WaitForExit()
                   ' Tomorrow's abbreviated weekday name, so the weekly msinfo32.exe task is not
                   ' due today.
                   Dim otherDay As String = DateTime.Now.AddDays(1).ToString("ddd")
                   Dim main = Ui.StartMain({Ui.TaskLine(script, 3, "○", 2, "daily"), Ui.TaskLine("msinfo32.exe", 6, otherDay)})
                   ' OnTick is protected on the Windows Forms Timer, so reflection raises Tick at
                   ' once instead of waiting for the interval.
                   Dim tick = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

                   tick.Invoke(main.Timer_Launch, {EventArgs.Empty})
                   Ui.WaitUntil(Function() File.Exists(marker))
                   ' This second tick comes only after the script has run once; a second start
                   ' would add a second marker line.
                   tick.Invoke(main.Timer_Launch, {EventArgs.Empty})
                   Ui.Pump(500)

                   Assert.Equal(1, File.ReadAllLines(marker).Length)
                   Assert.Equal(Today, main.dgv_Task(0, 0).Value)
                   Assert.Equal("", main.dgv_Task(0, 1).Value)
                   Dim log = Ui.ReadLog().Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
                   Assert.Single(log)
                   ' Fields 0, 1 and 3 are compared and index 2 is not; 起動：成功 means launch:
                   ' success.
                   Assert.Equal({script, "daily", "起動：成功"}, {log(0)(0), log(0)(1), log(0)(3)})
                   Assert.Equal(1, main.dgv_Log.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub Launch_rules_match_today_and_now_as_written()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain({})
                   Dim now = DateTime.Now
                   If now.Second > 50 Then
                       ' After second 50 the test sleeps into the next minute, e.g. at 55 seconds
                       ' for 6 seconds, landing about 1 second past it so the hour:minute rows
                       ' stay due during the checks.
                       Threading.Thread.Sleep((61 - now.Second) * 1000)
                       now = DateTime.Now
                   End If
                   Dim earlier = now.AddMinutes(-1)
                   Dim wod = now.ToString("ddd")
                   Dim otherWod = now.AddDays(1).ToString("ddd")
                   Dim lastDay = (now.Day = DateTime.DaysInMonth(now.Year, now.Month))
                   Dim weekN = MyProject.Forms.cls_Function.fnc_Get_WeekNo(now)
                   ' Wraps at midnight: hour 23 gives 0; the month below wraps the same way, 12
                   ' giving 1.
                   Dim otherHour = ((now.Hour + 1) Mod 24).ToString()
                   Dim otherMonth = (now.Month Mod 12 + 1).ToString()

                   ' Daily at Windows start, then nothing set.
                   AddTask(main, 3, "○")
                   AddTask(main)
                   ' Daily at hour:minute: now, and a minute ago with the setting off.
                   AddTask(main, 4, now.Hour.ToString(), 5, now.Minute.ToString())
                   AddTask(main, 4, earlier.Hour.ToString(), 5, earlier.Minute.ToString())
                   ' Weekly: today without an hour, another day, today at another hour, today at this hour.
                   AddTask(main, 8, wod)
                   AddTask(main, 6, otherWod)
                   AddTask(main, 7, wod, 27, otherHour)
                   AddTask(main, 6, wod, 26, now.Hour.ToString())
                   ' Monthly by day: today, 末日, another day.
                   AddTask(main, 10, now.Day.ToString())
                   AddTask(main, 11, "末日")
                   ' A day that is never today: day 28 gives 1, 31 gives 4, and any other day d
                   ' gives d + 1.
                   AddTask(main, 9, (now.Day Mod 28 + 1).ToString())
                   ' Monthly by n-th weekday: this week's number, the next one.
                   AddTask(main, 14, weekN.ToString(), 15, wod)
                   AddTask(main, 16, (weekN Mod 5 + 1).ToString(), 17, wod)
                   ' Yearly: this month and day, this month and 末日, another month.
                   AddTask(main, 20, now.Month.ToString(), 21, now.Day.ToString())
                   AddTask(main, 22, now.Month.ToString(), 23, "末日")
                   AddTask(main, 18, otherMonth, 19, now.Day.ToString())

                   MySettings.Default.Is_Launch_after_FixedTime = False
                   ' One entry per row in the order added: row 0, set for Windows start, is due
                   ' and row 1 with nothing set is not; row 7, today at this hour with no minute,
                   ' is due only at minute 0; the two 末日 (last day) rows are due only on the
                   ' month's last day.
                   Assert.Equal({True, False, True, False, True, False, False, now.Minute = 0,
                                 True, lastDay, False, True, False, True, lastDay, False}, Started(main))

                   ' With Is_Launch_after_FixedTime the task of a minute ago starts too, and only it.
                   For r As Integer = 0 To main.dgv_Task.RowCount - 1
                       ' Cleared because Started counts any row holding today's date, even one
                       ' stamped by the previous call.
                       main.dgv_Task(0, r).Value = ""
                   Next
                   MySettings.Default.Is_Launch_after_FixedTime = True
                   ' Row 3 is the task set for a minute ago.
                   Assert.True(Started(main)(3))
                   MySettings.Default.Is_Launch_after_FixedTime = False

                   ' The n-th weekday of known dates.
                   Assert.Equal({1, 3, 5, 1}, {#5/1/2024#, #5/15/2024#, #5/31/2024#, #6/7/2024#}.Select(Function(d) MyProject.Forms.cls_Function.fnc_Get_WeekNo(d)).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub Power_condition_allows_mains_and_battery_only_as_set()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain({})
                   ' A folder of its own for each run, so supply files left by one run cannot
                   ' reach another.
                   Dim folder = Path.Combine(Path.GetTempPath(), "power-" & Guid.NewGuid().ToString("N"))
                   Dim write = Sub(supply As String, file As String, value As String)
                                   Directory.CreateDirectory(Path.Combine(folder, supply))
                                   IO.File.WriteAllText(Path.Combine(folder, supply, file), value & vbLf)
                               End Sub
                   Dim condition = Function() As Boolean
                                       MyProject.Forms.cls_Power.prc_Check_Power_Condition()
                                       Return main.Is_Power_Condition_OK
                                   End Function
                   ' The folder does not exist until the first write, so the first check takes
                   ' PowerStatus's early exit with its defaults: on mains, no system battery.
                   DalreZa.SystemInformation.PowerSupplyFolder = folder
                   Try
                       ' No supply listed: a desktop on mains.
                       Assert.True(condition())
                       write("AC", "type", "Mains")
                       write("AC", "online", "0")
                       MySettings.Default.Is_Launch_by_Battery = True
                       MySettings.Default.Battery_Threshold = 40
                       ' On battery, but no battery listed.
                       Assert.False(condition())
                       write("BAT0", "type", "Battery")
                       write("BAT0", "capacity", "50")
                       write("BAT0", "status", "Discharging")
                       ' A 50 percent charge gives BatteryLifePercent 0.5; the test expects it to
                       ' pass a threshold of 40 and fail one of 60.
                       Assert.True(condition())
                       MySettings.Default.Battery_Threshold = 60
                       Assert.False(condition())
                       MySettings.Default.Is_Launch_by_Battery = False
                       Assert.False(condition())
                       write("AC", "online", "1")
                       Assert.True(condition())
                   Finally
                       ' Runs whether or not an assertion failed, so the stub reads the real
                       ' folder again afterwards.
                       DalreZa.SystemInformation.PowerSupplyFolder = "/sys/class/power_supply"
                       MySettings.Default.Battery_Threshold = 0
                   End Try
               End Sub)
    End Sub

End Class
