Imports DalreZa.My
Imports Microsoft.Win32

''' <summary>
''' Joining the "UI" collection runs these tests one after another with the other UI tests, and
''' makes UiCollection close every form on the UI thread once they have all run.
''' </summary>
<Collection("UI")>
Public Class TrayTests

    Private Shared Sub Raise(main As DalreZa.frm_Main, handler As String, e As EventArgs)
        ' Finds the form's event handler by name, public or not, and calls it with the form as
        ' sender. A misspelt name makes GetMethod return Nothing, so Invoke fails with a null
        ' reference.
        GetType(DalreZa.frm_Main).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(main, {main, e})
    End Sub

    Private Shared Function LogResults() As String()
        ' Takes the fourth tab-separated column of each log.TSV line. The newest entry comes
        ' first, as the power-mode test shows, and a line with fewer than four columns throws.
        Return Ui.ReadLog().Select(Function(l) l.Split(ControlChars.Tab)(3)).ToArray()
    End Function

    <Fact>
    Public Sub Tray_round_trip_close_minimises_and_exit_asks_first()
        Ui.Run(Sub()
                   MySettings.Default.Is_Write_Log_DalreZa = True
                   Try
                       ' Column 6 of this single task is set to "月". That one task is why the
                       ' label later reads "登録 1 件".
                       Dim main = Ui.StartMain({Ui.TaskLine("winver.exe", 6, "月")})
                       Assert.False(main.Visible)
                       Assert.Equal("DalreZa 開始", LogResults()(0))

                       ' A left click on the tray icon both shows the window and hides the icon.
                       Raise(main, "NotifyIcon_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                       Assert.True(main.Visible)
                       Assert.False(main.NotifyIcon.Visible)

                       ' Closing the window another way only minimises it (a window manager, absent
                       ' here, carries the minimising out).
                       main.Close()
                       ' Gives the close request time to be handled before checking that the form
                       ' still exists.
                       Ui.Pump(200)
                       Assert.False(main.IsDisposed)

                       main.ContextMenu_Show_Dalreza.PerformClick()
                       Assert.True(main.Visible)
                       Assert.Equal("登録 1 件", main.lbl_Task_Count.Text)

                       ' 終了する, answered No: it goes on, and its scheduler too.
                       Ui.Answers.Enqueue(DialogResult.No)
                       main.ContextMenu_Exit_Dalreza.PerformClick()
                       Assert.Contains(Ui.Messages, Function(m) m.EndsWith("DalreZa を終了しますか？"))
                       Assert.False(main.IsDisposed)
                       Assert.True(main.Timer_Launch.Enabled)

                       ' Started again, in the tray, and answered Yes there: the place of a minimised
                       ' window is saved, the exit logged, and it ends with its tray icon.
                       main = Ui.StartMain({Ui.TaskLine("winver.exe", 6, "月")})
                       ' StartMain disposes the previous form and writes a fresh task.TSV and an
                       ' empty log.TSV, so LogResults sees only this run's entries.
                       Assert.False(main.Visible)
                       ' A different value is stored first, so the check for (100, 100) can only
                       ' pass if exiting wrote the location.
                       MySettings.Default.frmMain_Location = New Point(0, 0)
                       Dim iconDisposed As Boolean = False
                       AddHandler main.NotifyIcon.Disposed, Sub() iconDisposed = True
                       Ui.Answers.Enqueue(DialogResult.Yes)
                       main.ContextMenu_Exit_Dalreza.PerformClick()
                       Assert.True(main.IsDisposed)
                       Assert.True(iconDisposed)
                       Assert.Equal({"DalreZa 終了（by User）", "DalreZa 終了"}, LogResults().Take(2).ToArray())
                       Assert.Equal(New Point(100, 100), MySettings.Default.frmMain_Location)
                   Finally
                       ' Turned back off even when an assertion fails, so no other test writes
                       ' this log.
                       MySettings.Default.Is_Write_Log_DalreZa = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Power_mode_and_session_end_are_logged_and_the_session_end_reaches_windows()
        Ui.Run(Sub()
                   MySettings.Default.Is_Write_Log_PowerMode = True
                   MySettings.Default.Is_Write_Log_DalreZa = True
                   Try
                       Dim main = Ui.StartMain({})
                       Raise(main, "SystemEvents_PowerModeChanged", New PowerModeChangedEventArgs(PowerModes.Suspend))
                       Raise(main, "SystemEvents_PowerModeChanged", New PowerModeChangedEventArgs(PowerModes.Resume))
                       ' Suspend was raised before Resume, and its entry is second because the
                       ' newest line is first.
                       Assert.Equal({"サスペンド状態から復帰した", "サスペンド状態になった"}, LogResults().Take(2).ToArray())

                       Dim ending = New SessionEndingEventArgs(SessionEndReasons.Logoff)
                       ' ExitWindowsEx is Windows' own: here its library cannot load.
                       Dim thrown = Assert.ThrowsAny(Of Exception)(Sub() main.SystemEvents_SessionEnding(main, ending))
                       ' The exception text becomes the failure message if some other exception is
                       ' thrown.
                       Assert.True(TypeOf thrown Is DllNotFoundException OrElse TypeOf thrown Is EntryPointNotFoundException, thrown.ToString())
                       ' The exit is logged before the Windows call fails, so the entry is present
                       ' despite the throw.
                       Assert.Equal("DalreZa 終了（LogOff/SignOut）", LogResults()(0))
                       ' The handler leaves Cancel False, so it does not hold back the session
                       ' end.
                       Assert.False(ending.Cancel)
                   Finally
                       MySettings.Default.Is_Write_Log_PowerMode = False
                       MySettings.Default.Is_Write_Log_DalreZa = False
                   End Try
               End Sub)
    End Sub

End Class
