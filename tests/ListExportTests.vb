Imports DalreZa.My

''' <summary>
''' Checks the log list, the task list and the log export against log and task lines fed at start.
''' LogLine builds one tab-separated log line, which the tests use both for the shown rows and for
''' the exported files. The export test loops over four formats with the same month and queues the
''' dialog answers before each click. It then checks file names, quoting and structure. Last, it
''' exports from the log list with deletion, so that later opens show the shortened log. ChooseMonth
''' both sets the index and raises the commit event that a mouse choice raises.
''' </summary>
<Collection("UI")>
Public Class ListExportTests

    Private Shared Function LogLine(name As String, stamp As DateTime) As String
        ' Fields in order are name, memo, time as yyyy/MM/dd HH:mm:ss, and result; for example
        ' LogLine("a", t) gives a, memo a, the formatted t and the success text, separated by
        ' tabs.
        Return String.Join(vbTab, {name, "memo " & name, stamp.ToString("yyyy/MM/dd HH:mm:ss"), "起動：成功"})
    End Function

    <Fact>
    Public Sub Log_list_and_task_list_show_every_row_and_column()
        Ui.Run(Sub()
                   Dim now = DateTime.Now
                   ' The two tasks fill different columns; the first sets column 28 to "7", which
                   ' is checked after the cell-by-cell comparison.
                   Dim main = Ui.StartMain({Ui.TaskLine("winver.exe", 2, "memo", 6, "月", 28, "7"), Ui.TaskLine("msinfo32.exe", 11, "末日")},
                                           {LogLine("b", now), LogLine("a", now.AddDays(-1))})
                   main.Menu_Show_Log.PerformClick()
                   Dim logList = MyProject.Forms.frm_Log
                   Assert.Equal(2, logList.dgv_Log_Copied.RowCount)
                   ' Column 1 is the memo, so cell (1, 1) belongs to the second line fed, the one
                   ' named a.
                   Assert.Equal("memo a", logList.dgv_Log_Copied(1, 1).Value)
                   Assert.Equal("2 件", logList.lbl_Log_Count.Text)

                   main.Menu_Show_Task.PerformClick()
                   Dim taskList = MyProject.Forms.frm_Task
                   ' 29 columns, indices 0 to 28, each compared with the main window's grid for
                   ' both rows.
                   Assert.Equal(29, taskList.dgv_Task_Copied.ColumnCount)
                   For r As Integer = 0 To 1
                       For c As Integer = 0 To 28
                           Assert.Equal(main.dgv_Task(c, r).Value, taskList.dgv_Task_Copied(c, r).Value)
                       Next
                   Next
                   Assert.Equal("7", taskList.dgv_Task_Copied(28, 0).Value)
                   logList.Close()
                   taskList.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_log_longer_than_log_max_offers_the_export_at_start()
        Ui.Run(Sub()
                   ' 1,001 lines, one past the 1,000 named in the expected message, each a minute
                   ' older than the one before.
                   Dim lines = Enumerable.Range(0, 1001).Select(Function(i) LogLine("task " & i, DateTime.Now.AddMinutes(-i))).ToArray()
                   ' Yes accepts the export offered at start, which leaves the export window
                   ' showing.
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   Ui.StartMain({}, lines)
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("ログが 1,000 件を超えています。"))
                   Assert.True(MyProject.Forms.frm_Export.Visible)
                   ' The menu's export while the offered one is still open.
                   MyProject.Forms.frm_Main.Menu_Export_Log.PerformClick()
                   ' Opening the export from the menu must keep that same window showing.
                   Assert.True(MyProject.Forms.frm_Export.Visible)
                   MyProject.Forms.frm_Export.Close()
               End Sub)
    End Sub

    ''' <summary>Chooses the month in the export's list as a user does, with the mouse.</summary>
    Private Shared Sub ChooseMonth(export As DalreZa.frm_Export, month As DateTime)
        ' Items are month texts in yyyy年MM月 form, so the index is looked up by the formatted
        ' month; a month not listed gives -1, which clears the selection.
        export.cmb_YearMonth.SelectedIndex = export.cmb_YearMonth.Items.IndexOf(month.ToString("yyyy年MM月"))
        ' Setting SelectedIndex in code raises SelectedIndexChanged but not
        ' SelectionChangeCommitted, so the protected OnSelectionChangeCommitted is called through
        ' reflection.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(export.cmb_YearMonth, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Export_writes_each_format_up_to_the_chosen_month_and_deletes_what_it_exported()
        Ui.Run(Sub()
                   Dim now = DateTime.Now
                   Dim lastMonth = now.AddMonths(-1)
                   ' Lines for this month, last month and three months back; the oldest line's
                   ' memo gets quotes, for the CSV escaping check.
                   Dim main = Ui.StartMain({}, {LogLine("this-month", now), LogLine("last-month", lastMonth), LogLine("older", now.AddMonths(-3)).Replace("memo older", """older"" memo")})
                   ' A fresh folder on each run, so Directory.GetFiles sees only the files this
                   ' test writes.
                   Dim folder = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N"))
                   Directory.CreateDirectory(folder)
                   MySettings.Default.Export_Folder = folder
                   ' The folder dialog is answered OK with the folder it was opened on.
                   Ui.OnDialog = Sub(f) f.DialogResult = DialogResult.OK

                   Dim export = MyProject.Forms.frm_Export
                   export.Show()
                   Dim files As New Dictionary(Of String, String)
                   For Each kind In {"CSV", "TSV", "XML", "HTML"}
                       Select Case kind
                           Case "CSV" : export.rbt_CSV.Checked = True
                           Case "TSV" : export.rbt_TSV.Checked = True
                           Case "XML" : export.rbt_XML.Checked = True
                           Case "HTML" : export.rbt_HTML.Checked = True
                       End Select
                       ChooseMonth(export, lastMonth)
                       ' Open the last format's file only; delete no exported rows yet.
                       Ui.Answers.Enqueue(If(kind = "HTML", DialogResult.Yes, DialogResult.No))
                       Ui.Answers.Enqueue(DialogResult.No)
                       export.btn_Export.PerformClick()
                       ' The one file not yet recorded belongs to this format; Single fails if the
                       ' export wrote no file or more than one.
                       Dim written = Directory.GetFiles(folder).Single(Function(p) Not files.ContainsValue(p))
                       If kind = "HTML" Then Assert.Equal(written, Ui.OpenedLink(folder))
                       files(kind) = written
                       Dim text = File.ReadAllText(written)
                       ' Exporting up to last month must include last month and older lines, and
                       ' never this month's.
                       Assert.Contains("last-month", text)
                       Assert.Contains("older", text)
                       Assert.DoesNotContain("this-month", text)
                   Next
                   export.Close()
                   ' The opened file was followed by the question about deleting the exported rows.
                   Assert.StartsWith("エクスポート済みのログ", Ui.Messages(Ui.Messages.FindLastIndex(Function(m) m.EndsWith("ファイルを開きますか？")) + 1))

                   ' The CSV name ends with DalreZaLog_Until_ followed by the chosen month as
                   ' yyyy-MM.
                   Assert.EndsWith("DalreZaLog_Until_" & lastMonth.ToString("yyyy-MM") & ".csv", files("CSV"))
                   Assert.Contains("""last-month""," & """memo last-month""", File.ReadAllText(files("CSV")))
                   ' Each CSV field is quoted, and quotes inside a field are doubled within the
                   ' field's own quotes.
                   Assert.Contains("""older"",""""""older"""" memo""", File.ReadAllText(files("CSV")))
                   ' Quotes are stripped first, so the TSV check holds whether or not its fields
                   ' are quoted.
                   Assert.Contains("last-month" & vbTab, File.ReadAllText(files("TSV")).Replace("""", ""))
                   Dim doc = System.Xml.Linq.XDocument.Load(files("XML"))
                   ' Each Line element holds one log line; the Log_Object values of both exported
                   ' lines are compared after sorting, so their order in the file does not matter.
                   Assert.Equal({"last-month", "older"}, doc.Root.Elements("Line").Select(Function(l) l.Element("Log_Object").Value).OrderBy(Function(v) v).ToArray())
                   ' Four child elements per Line, one for each log field.
                   Assert.Equal(4, doc.Root.Elements("Line").First().Elements().Count())
                   Assert.Contains("<td>older</td>", File.ReadAllText(files("HTML")))

                   ' From the log list, then twice from the menu: the same dialog offers all 12
                   ' months each time, and the list shows the log as it is after the delete.
                   Dim offered As New List(Of Integer)
                   ' handled is reset before each menu open, so the handler acts once for each
                   ' dialog.
                   Dim handled As Boolean
                   Ui.OnDialog = Sub(f)
                                     Dim dialog = TryCast(f, DalreZa.frm_Export)
                                     If dialog Is Nothing Then
                                         ' Any other dialog, such as the folder chooser, is
                                         ' answered OK.
                                         f.DialogResult = DialogResult.OK
                                     ElseIf dialog.Visible AndAlso Not handled Then
                                         handled = True
                                         offered.Add(dialog.cmb_YearMonth.Items.Count)
                                         ' Out of the watcher's tick, so that it answers the dialogs that follow.
                                         dialog.BeginInvoke(New MethodInvoker(Sub()
                                                                                  ChooseMonth(dialog, lastMonth)
                                                                                  ' Only the first dialog, opened from the log list,
                                                                                  ' exports; the two menu opens only choose a month
                                                                                  ' and close.
                                                                                  If offered.Count = 1 Then dialog.btn_Export.PerformClick()
                                                                                  dialog.Close()
                                                                              End Sub))
                                     End If
                                 End Sub
                   main.Menu_Show_Log.PerformClick()
                   Dim logList = MyProject.Forms.frm_Log
                   ' Answers for the export from the list: No to opening the file, Yes to deleting
                   ' the exported rows.
                   Ui.Answers.Enqueue(DialogResult.No)
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   logList.btn_Export.PerformClick()
                   Assert.True(logList.Visible)
                   ' After the delete the list shows as many rows as the log file now holds, one,
                   ' the this-month line.
                   Assert.Equal(Ui.ReadLog().Length, logList.dgv_Log_Copied.RowCount)
                   Assert.Equal("memo this-month", logList.dgv_Log_Copied(1, 0).Value)
                   Assert.Equal("1 件", logList.lbl_Log_Count.Text)
                   For Each time In {2, 3}
                       handled = False
                       main.Menu_Export_Log.PerformClick()
                   Next
                   ' All three opens offer 12 months; the delete does not shrink the list of
                   ' months offered.
                   Assert.Equal({12, 12, 12}, offered.ToArray())
                   logList.Close()

                   ' The delete report counts 2 rows, the last-month and older lines.
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("削除：2 件"))
                   Assert.Equal({"this-month"}, Ui.ReadLog().Select(Function(l) l.Split(ControlChars.Tab)(0)).ToArray())
                   ' Cleared so that later tests do not export into this folder.
                   MySettings.Default.Export_Folder = ""
               End Sub)
    End Sub

End Class
