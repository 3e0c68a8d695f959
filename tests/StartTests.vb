Imports DalreZa.My

''' <summary>
''' Starts the main window with two task lines and checks that both fill the file name box, the
''' first is shown with its memo, the count reads 2, and a window with tasks goes to the tray
''' instead of showing.
''' </summary>
<Collection("UI")>
Public Class StartTests

    <Fact>
    Public Sub Load_reads_task_file_and_shows_tasks_in_file_name_box()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain({Ui.TaskLine("/bin/true", 2, "first"), Ui.TaskLine("http://example.org/", 6, "月")})

                   Assert.Equal({"/bin/true", "http://example.org/"}, main.cmb_FileName.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray())
                   Assert.Equal("/bin/true", main.cmb_FileName.Text)
                   Assert.Equal("first", main.txt_Memo.Text)
                   Assert.Equal("登録 2 件", main.lbl_Task_Count.Text)
                   ' With tasks the window goes to the tray.
                   Assert.False(main.Visible)
                   Assert.True(main.NotifyIcon.Visible)
               End Sub)
    End Sub

End Class
