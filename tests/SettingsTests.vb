Imports DalreZa.My

''' <summary>
''' Checks that the settings window writes confirmed values to the saved settings and that the main
''' window shows them at once, and that zoom sets and clears the window's size limits. The settings
''' handler runs on each open. The first time it fills the fields and confirms; the second time it
''' only records what is shown and closes. shown collects one interval|threshold|enabled text per
''' open and is checked once both opens are done.
''' </summary>
<Collection("UI")>
Public Class SettingsTests

    <Fact>
    Public Sub Settings_dialog_saves_confirmed_values_and_applies_them_at_once()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   ' Known starting values, so the first recorded text can be predicted.
                   MySettings.Default.Check_Interval = 10
                   MySettings.Default.Is_Launch_by_Battery = False
                   Dim shown As New List(Of String)
                   Ui.OnDialog = Sub(f)
                                     Dim settings = TryCast(f, DalreZa.frm_Settings)
                                     If settings Is Nothing OrElse Not settings.Visible Then Return
                                     ' The interval offers only its list: a typed value is not taken.
                                     settings.cmb_Check_Interval.Text = "-5"
                                     ' Recorded after the typed -5, so the text shows whether the
                                     ' typed value was taken.
                                     shown.Add(settings.cmb_Check_Interval.Text & "|" & settings.cmb_Battery_Threshold.Text & "|" & settings.cmb_Battery_Threshold.Enabled)
                                     ' The second open records and closes without confirming
                                     ' anything.
                                     If shown.Count = 2 Then
                                         settings.Close()
                                         Return
                                     End If
                                     settings.cmb_Check_Interval.Text = "30"
                                     settings.chk_Launch_after_FixedTime.Checked = True
                                     settings.chk_Is_Write_Log_DalreZa.Checked = True
                                     settings.chk_Launch_by_Battery.Checked = True
                                     settings.cmb_Battery_Threshold.Text = "50"
                                     settings.btn_OK.PerformClick()
                                 End Sub
                   main.Menu_Option_Settings.PerformClick()

                   ' Every confirmed value must be in the settings.
                   Assert.Equal({"30", "True", "True", "True", "50"},
                                {MySettings.Default.Check_Interval.ToString(), MySettings.Default.Is_Launch_after_FixedTime.ToString(),
                                 MySettings.Default.Is_Write_Log_DalreZa.ToString(), MySettings.Default.Is_Launch_by_Battery.ToString(),
                                 MySettings.Default.Battery_Threshold.ToString()})
                   ' 30 seconds is applied to the timer as 30000 milliseconds.
                   Assert.Equal(30000, main.Timer_Launch.Interval)
                   Assert.Equal("（30 秒間隔でチェックしています）", main.lbl_Check_Interval.Text)
                   Assert.Equal("バッテリー使用時にも自動起動する", main.lbl_Setting_Contents.Text)
                   Assert.Equal("上の時刻を過ぎても起動します（今日１回限り）", main.lbl_Launch_after_FixedTime.Text)
                   ' Saved: a fresh read of the settings file gives the same.
                   MySettings.Default.Reload()
                   Assert.Equal(30, MySettings.Default.Check_Interval)

                   MySettings.Default.Check_Interval = 10
                   MySettings.Default.Is_Launch_after_FixedTime = False
                   MySettings.Default.Is_Write_Log_DalreZa = False
                   MySettings.Default.Is_Launch_by_Battery = False
                   MySettings.Default.Battery_Threshold = 0
                   ' Saved so that the reopen shows these values: interval 10 and starting on
                   ' battery off.
                   MySettings.Default.Save()
                   ' Opened again: the saved values, and no threshold while starting on battery is off
                   ' (offered only once it is on).
                   main.Menu_Option_Settings.PerformClick()
                   Assert.Equal({"10||False", "10||False"}, shown.ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub Zoom_on_lets_the_window_grow_to_twice_its_minimum_and_zoom_off_brings_it_back()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   Dim min = main.MinimumSize
                   Dim font = main.pnl_Main.Font.Size
                   main.StatusStrip_Zoom_ON.PerformClick()
                   Assert.True(MySettings.Default.Is_Enable_Zoom)
                   ' Zoom on sets the maximum size to twice each minimum dimension.
                   Assert.Equal(New Size(min.Width * 2, min.Height * 2), main.MaximumSize)
                   ' Growing the window scales its controls (prc_Coordinate_Size).
                   main.Size = New Size(CInt(min.Width * 1.5), CInt(min.Height * 1.5))
                   ' Pumping lets the resize be handled, after which the font must be more than
                   ' 1.2 times larger.
                   Ui.Pump(200)
                   Assert.True(main.pnl_Main.Font.Size > font * 1.2)

                   main.StatusStrip_Zoom_OFF.PerformClick()
                   Ui.Pump(200)
                   Assert.False(MySettings.Default.Is_Enable_Zoom)
                   ' Zoom off brings both the size and the maximum back to the minimum.
                   Assert.Equal(min, main.Size)
                   Assert.Equal(min, main.MaximumSize)
               End Sub)
    End Sub

End Class
