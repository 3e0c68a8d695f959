' Saves task schedules and a run log as tab-separated files, and moves them between those files,
' two hidden grids on frm_Main and the form's input controls; it also sets up the look of the
' grids on frm_Task, frm_Log and frm_PcInfo. prc_Decide_FileName must run first, because it alone
' sets the path fields that the loaders and writers share. The loaders fill hidden dgv_Task or
' dgv_Log one row per file line, and prc_Get_dgv_Task copies the dgv_Task row whose column 1
' matches cmb_FileName into the controls. prc_Set_dgv_Task_Row copies the controls back into a
' chosen row, and the output procedures rewrite each file from its grid. Column positions are the
' shared contract: in dgv_Task, column 1 is the file name, 2 the memo, 3 to 23 the daily, weekly,
' monthly and yearly settings, 24 the delay, 25 the resume flag and 26 to 28 the weekly hours.
Option Explicit On
Imports DalreZa.frm_Main

''' <summary>
''' クラス名：cls_DGV
''' 継承元　：frm_Main
''' 機能　　：frm_Mainの中のDGV
'''           主に、保存やプロパティを引受（継承）
''' </summary>
Public Class cls_DGV
    Inherits frm_Main

    'DGV関連

    Dim UserFolder As String
    ''' <summary>
    ''' Folder and file paths shared by every load and save procedure; they stay Nothing until
    ''' prc_Decide_FileName assigns them.
    ''' </summary>
    Dim FilePath As String
    Dim TaskTSV As String
    Dim LogTSV As String


    ''' <summary>
    ''' プロシージャー名：prc_Decide_FileName
	''' 機能　　　　　　：タスク管理用のTSVファイルの名前を決める
    ''' </summary>
    Public Sub prc_Decide_FileName()
        ' The data folder sits under the current user's profile, so each Windows user gets
        ' separate task and log files; call this before any procedure that reads or writes TaskTSV
        ' or LogTSV.
        UserFolder = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        FilePath = UserFolder & "\AppData\Local\DalreZa"
        TaskTSV = FilePath & "\task.TSV"
        LogTSV = FilePath & "\log.TSV"
    End Sub

    ''' <summary>
	''' プロシージャー名：prc_Store_dgv_Task
	''' 機能　　　　　　：起動時にTSVから読み込んでDGV（非表示）に詰める
	''' </summary>
	Public Sub prc_Store_dgv_Task()

        'エクスプローラーのC:\Users\(ユーザー名）\AppData\Local\ALiSフォルダを、UserProfileで取得する
        'フォルダの存在確認
        If System.IO.Directory.Exists(FilePath) = False Then
            ' フォルダの再帰的な作成（指定したフォルダがあれば無視され、無ければ新規に作成される）
            System.IO.Directory.CreateDirectory(FilePath)
        End If

        'ファイルがあれば読み込む
        If System.IO.File.Exists(TaskTSV) Then

            '読み込み用ストリームを開く
            Using tfp As New FileIO.TextFieldParser(TaskTSV, System.Text.Encoding.Default)

                '区切り文字を'TAB'に設定
                tfp.TextFieldType = FileIO.FieldType.Delimited
                ' Every tab splits a field, so a tab typed inside a cell would shift all later
                ' fields of that row one column to the right on the next load.
                tfp.SetDelimiters(vbTab.ToString)
                ' The writers do not quote fields, so a quote that begins a memo is read as text.
                tfp.HasFieldsEnclosedInQuotes = False

                ' Holds the fields of the line just read; ReadFields replaces it on each pass.
                Dim currentRow() As String

                '行、列のカウント
                Dim i_Row = 0
                ' i_Row is used as the index of the row just added, which holds only if dgv_Task
                ' is empty on entry; with rows already present, values would land in the old rows
                ' instead of the new ones.
                Dim i_Col = 0

                ' Only parse errors are caught here; a malformed line ends the whole program after
                ' the message, so no partial task list is kept.
                Try
                    ' データを読み込みきるまでループ
                    While Not tfp.EndOfData

                        ' 読み込んだテキストを１行読み込み
                        currentRow = tfp.ReadFields

                        ' Appending by code works even though users may not add rows; with no
                        ' new-row placeholder, the added row is always the last one.
                        frm_Main.dgv_Task.Rows.Add()

                        ' Field n goes to column n, so a line needs no more fields than dgv_Task
                        ' has columns, and a shorter line leaves its trailing cells as Nothing.
                        For Each _currentField As String In currentRow
                            If IsDBNull(_currentField) Then
                                _currentField = ""
                            End If

                            '改行コードが入る可能性があるため、メモはすべて空白に置換する
                            If i_Col = 2 Then
                                ' LF is replaced first and CR second, so a memo "a" & vbCrLf & "b"
                                ' becomes "a  b" with two spaces.
                                _currentField = _currentField.Replace(vbLf, " ")
                                _currentField = _currentField.Replace(vbCr, " ")
                                _currentField = _currentField.Replace(vbCrLf, " ")
                            End If

                            ' Item takes the column index first and the row index second.
                            frm_Main.dgv_Task.Item(i_Col, i_Row).Value = _currentField
                            i_Col += 1
                        Next
                        ' Both counters move to the start of the next grid row before the next
                        ' line is read.
                        i_Col = 0
                        i_Row += 1

                    End While
                Catch ex As FileIO.MalformedLineException
                    ' パースに失敗した場合
                    'メッセージを出力
                    MsgBox("■［cls_DGV］prc_Store_dgv_Task" & vbCr & "Line " & ex.Message & "is not valid and will be skipped.")
                    'プログラムを終了させる
                    Environment.Exit(0)
                End Try
            End Using
        End If

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Output_TSV_Schedule
    ''' 機能　　　　　　：DGVの内容をTSVに出力
    ''' </summary>
    Public Sub prc_Output_TSV_Schedule()

        'まずは、ファイルを開く(Shift_JISで書き込む)
        Dim objSW As New System.IO.StreamWriter(TaskTSV,
                                            False,
                                            System.Text.Encoding.Default)

        ' The writer above opens the file with append set to False, so each call rewrites the
        ' whole task file from the grid, in grid row order.
        Dim strWrite As String = ""
        Dim strTemp As String = ""

        ' RowCount covers only data rows, because prc_Prepare_dgv_Task turns off the new-row
        ' placeholder.
        For i_Row As Integer = 0 To frm_Main.dgv_Task.RowCount - 1

            strWrite = ""

            '列ごとに処理
            For i_Col As Integer = 0 To frm_Main.dgv_Task.ColumnCount - 1
                ' An empty cell is written as an empty field, so the next load reads "" into it
                ' rather than leaving it Nothing.
                If frm_Main.dgv_Task.Item(i_Col, i_Row).Value Is Nothing Then
                    strTemp = ""
                Else
                    strTemp = frm_Main.dgv_Task.Item(i_Col, i_Row).Value.ToString
                End If

                '改行コードが入る可能性があるため、メモはすべて空白に置換する
                If i_Col = 2 Then
                    ' Only the memo column is flattened here, so the one-line-per-row layout
                    ' relies on the other columns holding no line breaks.
                    strTemp = strTemp.Replace(vbLf, " ")
                    strTemp = strTemp.Replace(vbCr, " ")
                    strTemp = strTemp.Replace(vbCrLf, " ")
                End If

                '各セルの項目を設定
                Select Case i_Col

                    ' Select Case matches the last column index at run time: with 29 columns,
                    ' column 28 gets no tab, so each line holds 28 tabs between 29 fields.
                    Case frm_Main.dgv_Task.ColumnCount - 1
                        '（３）最終列の時はタブを追加しない
                        strWrite &= strTemp

                    Case Else
                        '（４）それ以外の時はタブを追加する
                        strWrite &= strTemp & vbTab
                End Select
            Next

            ' WriteLine ends each grid row with a line break, giving exactly one file line per
            ' row, the unit the loader reads back.
            objSW.WriteLine(strWrite)
        Next

        '閉じる
        objSW.Close()
        objSW.Dispose()

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Get_dgv_Task
    ''' 機能　　　　　　：dgv_Task（非表示）からコントロールに持ってくる
    ''' </summary>
    Public Sub prc_Get_dgv_Task()

        ' Columns 0, 24 and 25 are not copied into the controls here; every column this reads must
        ' hold a value, since ToString is called on columns 3 to 5.
        With frm_Main

            '行数分Loop
            For i_Row As Integer = 0 To .dgv_Task.RowCount - 1

                '該当のファイルだけ反映
                If .cmb_FileName.Text <> .dgv_Task.Item(1, i_Row).Value Then
                    ' No Exit For follows a match, so if several rows share the file name, the
                    ' controls end up showing the last of them; with no match, the controls keep
                    ' their current values.
                    Continue For
                End If

                .txt_Memo.Text = .dgv_Task.Item(2, i_Row).Value


                ' The daily checkbox is on when either the start-up marker (column 3) or the daily
                ' hour (column 4) is set, and both radio buttons are enabled or disabled with it.
                If .dgv_Task.Item(3, i_Row).Value.ToString.Length = 0 AndAlso .dgv_Task.Item(4, i_Row).Value.ToString.Length = 0 Then
                    .chk_Daily_YN.Checked = False
                    .rbt_Daily_WindowsStart.Enabled = False
                    .rbt_Daily_HourMinutes.Enabled = False

                Else
                    .chk_Daily_YN.Checked = True
                    .rbt_Daily_WindowsStart.Enabled = True
                    .rbt_Daily_HourMinutes.Enabled = True

                End If

                ' Any non-empty text in column 3 counts as checked; the exact marker written by
                ' prc_Set_dgv_Task_Row is not compared.
                If .dgv_Task.Item(3, i_Row).Value.ToString.Length = 0 Then
                    .rbt_Daily_WindowsStart.Checked = False
                Else
                    .rbt_Daily_WindowsStart.Checked = True
                End If

                ' An empty hour clears the hour combo and disables it; a set hour selects the time
                ' radio button and enables both radio buttons again.
                If .dgv_Task.Item(4, i_Row).Value.ToString.Length = 0 Then
                    .rbt_Daily_HourMinutes.Checked = False

                    .cmb_Daily_Hour.Text = ""
                    .cmb_Daily_Hour.Enabled = False

                Else
                    .rbt_Daily_HourMinutes.Checked = True
                    .cmb_Daily_Hour.Text = .dgv_Task.Item(4, i_Row).Value
                    .cmb_Daily_Hour.Enabled = True
                    .rbt_Daily_WindowsStart.Enabled = True
                    .rbt_Daily_HourMinutes.Enabled = True

                End If

                ' Minutes are handled on their own, so a row with minutes but no hour still shows
                ' and enables the minutes combo.
                If .dgv_Task.Item(5, i_Row).Value.ToString.Length = 0 Then
                    .cmb_Daily_Minutes.Text = ""
                    .cmb_Daily_Minutes.Enabled = False
                Else
                    .cmb_Daily_Minutes.Text = .dgv_Task.Item(5, i_Row).Value
                    .cmb_Daily_Minutes.Enabled = True
                End If

                ' Weekly settings come in three day and hour pairs: days from columns 6 to 8,
                ' their hours from 26 to 28.
                .cmb_Weekly_DOW_1.Text = .dgv_Task.Item(6, i_Row).Value
                .cmb_Weekly_DOW_2.Text = .dgv_Task.Item(7, i_Row).Value
                .cmb_Weekly_DOW_3.Text = .dgv_Task.Item(8, i_Row).Value
                .cmb_Weekly_Hour_1.Text = .dgv_Task.Item(26, i_Row).Value
                .cmb_Weekly_Hour_2.Text = .dgv_Task.Item(27, i_Row).Value
                .cmb_Weekly_Hour_3.Text = .dgv_Task.Item(28, i_Row).Value

                ' Monthly settings use columns 9 to 11 for days of the month and 12 to 17 for
                ' three week-number and weekday pairs.
                .cmb_Monthly_Day_1.Text = .dgv_Task.Item(9, i_Row).Value
                .cmb_Monthly_Day_2.Text = .dgv_Task.Item(10, i_Row).Value
                .cmb_Monthly_Day_3.Text = .dgv_Task.Item(11, i_Row).Value
                .cmb_Monthly_Week_N_1.Text = .dgv_Task.Item(12, i_Row).Value
                .cmb_Monthly_DOW_1.Text = .dgv_Task.Item(13, i_Row).Value
                .cmb_Monthly_Week_N_2.Text = .dgv_Task.Item(14, i_Row).Value
                .cmb_Monthly_DOW_2.Text = .dgv_Task.Item(15, i_Row).Value
                .cmb_Monthly_Week_N_3.Text = .dgv_Task.Item(16, i_Row).Value
                .cmb_Monthly_DOW_3.Text = .dgv_Task.Item(17, i_Row).Value


                ' Yearly settings are three month and day pairs stored side by side in columns 18
                ' to 23.
                .cmb_Yearly_Month_1.Text = .dgv_Task.Item(18, i_Row).Value
                .cmb_Yearly_Day_1.Text = .dgv_Task.Item(19, i_Row).Value
                .cmb_Yearly_Month_2.Text = .dgv_Task.Item(20, i_Row).Value
                .cmb_Yearly_Day_2.Text = .dgv_Task.Item(21, i_Row).Value
                .cmb_Yearly_Month_3.Text = .dgv_Task.Item(22, i_Row).Value
                .cmb_Yearly_Day_3.Text = .dgv_Task.Item(23, i_Row).Value

            Next
        End With
    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Set_dgv_Task_Row
    ''' 機能　　　　　　：dgv_Task（非表示）に登録
    ''' </summary>
    Public Sub prc_Set_dgv_Task_Row(ByVal myRow As Integer)

        ' myRow must be an existing row of dgv_Task; this fills columns 1 to 28 as the reverse of
        ' prc_Get_dgv_Task and leaves column 0 as it was.
        With frm_Main

            'ファイル名
            .dgv_Task.Item(1, myRow).Value = .cmb_FileName.Text

            'メモ
            If .txt_Memo.Text.Length = 0 Then
                ' Empty control text is stored as "", the same value the loader and writer use for
                ' empty fields.
                .dgv_Task.Item(2, myRow).Value = ""
            Else
                .dgv_Task.Item(2, myRow).Value = .txt_Memo.Text
            End If

            '毎日 Windows起動時・ログオン時
            If .rbt_Daily_WindowsStart.Checked = True Then
                ' The marker only has to be non-empty; prc_Get_dgv_Task tests column 3 by length
                ' alone.
                .dgv_Task.Item(3, myRow).Value = "○"
            Else
                .dgv_Task.Item(3, myRow).Value = ""
            End If

            '毎日 時 分
            If .rbt_Daily_HourMinutes.Checked = True Then
                ' Hour and minutes are kept only while the time radio button is checked; otherwise
                ' both are cleared, so on reload the hour combo comes back disabled.
                .dgv_Task.Item(4, myRow).Value = .cmb_Daily_Hour.Text
            Else
                .dgv_Task.Item(4, myRow).Value = ""
            End If

            '毎日 分
            If .rbt_Daily_HourMinutes.Checked = True Then
                .dgv_Task.Item(5, myRow).Value = .cmb_Daily_Minutes.Text
            Else
                .dgv_Task.Item(5, myRow).Value = ""
            End If

            '毎週 曜日
            If .cmb_Weekly_DOW_1.Text.Length = 0 Then
                ' Weekly days go to columns 6 to 8 in the order of the three combos, matching the
                ' order prc_Get_dgv_Task reads them.
                .dgv_Task.Item(6, myRow).Value = ""
            Else
                .dgv_Task.Item(6, myRow).Value = .cmb_Weekly_DOW_1.Text
            End If
            If .cmb_Weekly_DOW_2.Text.Length = 0 Then
                .dgv_Task.Item(7, myRow).Value = ""
            Else
                .dgv_Task.Item(7, myRow).Value = .cmb_Weekly_DOW_2.Text
            End If
            If .cmb_Weekly_DOW_3.Text.Length = 0 Then
                .dgv_Task.Item(8, myRow).Value = ""
            Else
                .dgv_Task.Item(8, myRow).Value = .cmb_Weekly_DOW_3.Text
            End If


            '毎月（日付指定）
            If .cmb_Monthly_Day_1.Text.Length = 0 Then
                .dgv_Task.Item(9, myRow).Value = ""
            Else
                .dgv_Task.Item(9, myRow).Value = .cmb_Monthly_Day_1.Text
            End If
            If .cmb_Monthly_Day_2.Text.Length = 0 Then
                .dgv_Task.Item(10, myRow).Value = ""
            Else
                .dgv_Task.Item(10, myRow).Value = .cmb_Monthly_Day_2.Text
            End If
            If .cmb_Monthly_Day_3.Text.Length = 0 Then
                .dgv_Task.Item(11, myRow).Value = ""
            Else
                .dgv_Task.Item(11, myRow).Value = .cmb_Monthly_Day_3.Text
            End If

            '毎月（順日指定）
            If .cmb_Monthly_Week_N_1.Text.Length = 0 Then
                .dgv_Task.Item(12, myRow).Value = ""
            Else
                .dgv_Task.Item(12, myRow).Value = .cmb_Monthly_Week_N_1.Text
            End If
            If .cmb_Monthly_DOW_1.Text.Length = 0 Then
                .dgv_Task.Item(13, myRow).Value = ""
            Else
                .dgv_Task.Item(13, myRow).Value = .cmb_Monthly_DOW_1.Text
            End If
            If .cmb_Monthly_Week_N_2.Text.Length = 0 Then
                .dgv_Task.Item(14, myRow).Value = ""
            Else
                .dgv_Task.Item(14, myRow).Value = .cmb_Monthly_Week_N_2.Text
            End If
            If .cmb_Monthly_DOW_2.Text.Length = 0 Then
                .dgv_Task.Item(15, myRow).Value = ""
            Else
                .dgv_Task.Item(15, myRow).Value = .cmb_Monthly_DOW_2.Text
            End If
            If .cmb_Monthly_Week_N_3.Text.Length = 0 Then
                .dgv_Task.Item(16, myRow).Value = ""
            Else
                .dgv_Task.Item(16, myRow).Value = .cmb_Monthly_Week_N_3.Text
            End If
            If .cmb_Monthly_DOW_3.Text.Length = 0 Then
                .dgv_Task.Item(17, myRow).Value = .cmb_Monthly_DOW_3.Text
            Else
                .dgv_Task.Item(17, myRow).Value = .cmb_Monthly_DOW_3.Text
            End If


            '毎年
            If .cmb_Yearly_Month_1.Text.Length = 0 Then
                .dgv_Task.Item(18, myRow).Value = ""
            Else
                .dgv_Task.Item(18, myRow).Value = .cmb_Yearly_Month_1.Text
            End If
            If .cmb_Yearly_Day_1.Text.Length = 0 Then
                .dgv_Task.Item(19, myRow).Value = ""
            Else
                .dgv_Task.Item(19, myRow).Value = .cmb_Yearly_Day_1.Text
            End If
            If .cmb_Yearly_Month_2.Text.Length = 0 Then
                .dgv_Task.Item(20, myRow).Value = ""
            Else
                .dgv_Task.Item(20, myRow).Value = .cmb_Yearly_Month_2.Text
            End If
            If .cmb_Yearly_Day_2.Text.Length = 0 Then
                .dgv_Task.Item(21, myRow).Value = ""
            Else
                .dgv_Task.Item(21, myRow).Value = .cmb_Yearly_Day_2.Text
            End If
            If .cmb_Yearly_Month_3.Text.Length = 0 Then
                .dgv_Task.Item(22, myRow).Value = ""
            Else
                .dgv_Task.Item(22, myRow).Value = .cmb_Yearly_Month_3.Text
            End If
            If .cmb_Yearly_Day_3.Text.Length = 0 Then
                .dgv_Task.Item(23, myRow).Value = ""
            Else
                .dgv_Task.Item(23, myRow).Value = .cmb_Yearly_Day_3.Text
            End If


            'ディレイ
            If .nud_Delay_Minutes.Value.ToString.Length = 0 Then
                ' The delay is stored as the text of the numeric control's decimal value, with "0"
                ' as the value for empty text.
                .dgv_Task.Item(24, myRow).Value = "0"
            Else
                .dgv_Task.Item(24, myRow).Value = .nud_Delay_Minutes.Value.ToString
            End If


            ' 復帰時にタスクを実行
            If .chk_Launch_AfterResume.Checked = True Then
                ' Column 25 holds the same kind of non-empty marker as column 3 when resume-time
                ' launching is checked.
                .dgv_Task.Item(25, myRow).Value = "○"
            Else
                .dgv_Task.Item(25, myRow).Value = ""
            End If

            '毎週（時刻指定）
            If .cmb_Weekly_Hour_1.Text.Length = 0 Then
                ' These hours pair with the weekly days in columns 6 to 8 by their _1, _2 and _3
                ' suffixes.
                .dgv_Task.Item(26, myRow).Value = ""
            Else
                .dgv_Task.Item(26, myRow).Value = .cmb_Weekly_Hour_1.Text
            End If
            If .cmb_Weekly_Hour_2.Text.Length = 0 Then
                .dgv_Task.Item(27, myRow).Value = ""
            Else
                .dgv_Task.Item(27, myRow).Value = .cmb_Weekly_Hour_2.Text
            End If
            If .cmb_Weekly_Hour_3.Text.Length = 0 Then
                .dgv_Task.Item(28, myRow).Value = ""
            Else
                .dgv_Task.Item(28, myRow).Value = .cmb_Weekly_Hour_3.Text
            End If

        End With


    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Store_dgv_Log
	''' 機能　　　　　　：起動時にdgv_Logに読み込む
    ''' </summary>
    Public Sub prc_Store_dgv_Log()

        '実行ログの件数分削除
        For every_Row As Integer = 0 To frm_Main.dgv_Log.RowCount - 1
            ' The loop bound is read once, and each pass removes whatever row is now first; with 3
            ' rows, row 0 is removed three times and the grid ends empty, so reloaded rows start
            ' at index 0.
            frm_Main.dgv_Log.Rows.RemoveAt(0)
        Next

        'ログTSVがあれば
        Try
            ' Any error other than a bad line, such as a failure to open the file, reaches the
            ' outer Catch and ends the program.
            If System.IO.File.Exists(LogTSV) = True Then
                '読み込み用ストリームを開く
                Using tfp As New FileIO.TextFieldParser(LogTSV, System.Text.Encoding.Default)

                    '区切り文字を'TAB'に設定
                    tfp.TextFieldType = FileIO.FieldType.Delimited
                    tfp.SetDelimiters(vbTab.ToString)
                    ' Quotes are kept as plain text, matching the writers, which never quote
                    ' fields.
                    tfp.HasFieldsEnclosedInQuotes = False

                    Dim currentRow() As String
                    Dim yomikomi As String

                    '行、列のカウント
                    Dim i_Col = 0
                    Dim i_Row2 = 0

                    ' データを読み込みきるまでループ
                    While Not tfp.EndOfData
                        ' A malformed line is reported and skipped without stopping the loop;
                        ' ReadFields throws before Rows.Add, so no empty row is left behind and
                        ' i_Row2 stays in step with the grid.
                        Try

                            ' 読み込んだテキストを１行読み込み
                            currentRow = tfp.ReadFields

                            frm_Main.dgv_Log.Rows.Add()

                            ' Every log field is flattened, unlike the task loader, which flattens
                            ' only the memo column.
                            For Each currentfield As String In currentRow

                                '改行コードが入る可能性があるため、すべて空白に置換する
                                yomikomi = currentfield.Replace(vbLf, " ")
                                yomikomi = yomikomi.Replace(vbCr, " ")
                                yomikomi = yomikomi.Replace(vbCrLf, " ")

                                ' Only the first four fields are stored; any extra fields on a
                                ' line are passed over without error.
                                Select Case i_Col
                                    Case 0
                                        frm_Main.dgv_Log.Item(0, i_Row2).Value = yomikomi
                                    Case 1
                                        frm_Main.dgv_Log.Item(1, i_Row2).Value = yomikomi
                                    Case 2
                                        frm_Main.dgv_Log.Item(2, i_Row2).Value = yomikomi
                                    Case 3
                                        frm_Main.dgv_Log.Item(3, i_Row2).Value = yomikomi
                                End Select
                                i_Col += 1
                            Next

                            ' Reset so the next line fills its new row from column 0.
                            i_Col = 0
                            i_Row2 += 1
                        Catch ex As FileIO.MalformedLineException
                            ' パースに失敗した場合
                            MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                        End Try
                    End While
                End Using
            End If
        Catch ex As Exception
            ' The procedure name is shown in the message before the program exits.
            MessageBox.Show("■［cls_DGV］prc_Store_dgv_Log" & vbCr & ex.Message)
            'プログラムを終了させる
            Environment.Exit(0)
        End Try


    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Output_TSV_Log
    ''' 機能　　　　　　：ログ情報をTSVに出力
    ''' </summary>
    Public Sub prc_Output_TSV_Log()

        ' Opened with append set to False, so the log file is rewritten in full from dgv_Log on
        ' each call.
        Using objSW As New System.IO.StreamWriter(LogTSV,
                                            False,
                                            System.Text.Encoding.Default)

        ' Unlike the task writer, cells are not checked for Nothing. Every dgv_Log cell must hold
        ' a value, or ToString throws partway through the already truncated file, which is then closed.
        Dim strWrite As String = ""
        Dim strTemp As String = ""

        '行数設定（Loop)
        For i_Row As Integer = 0 To frm_Main.dgv_Log.RowCount - 1

            '出力変数初期化
            strWrite = ""

            ' 列数だけLoop
            For i_Col As Integer = 0 To frm_Main.dgv_Log.ColumnCount - 1

                ' 各セル読込み
                strTemp = frm_Main.dgv_Log.Item(i_Col, i_Row).Value.ToString

                '改行コードが入る可能性があるため、すべて空白に置換する
                strTemp = strTemp.Replace(vbLf, " ")
                ' As in the task writer, LF is replaced before CR, so a CR/LF pair becomes two
                ' spaces.
                strTemp = strTemp.Replace(vbCr, " ")
                strTemp = strTemp.Replace(vbCrLf, " ")

                '各セルの項目を設定
                Select Case i_Col

                    ' With dgv_Log's four columns, each line holds three tabs between four fields.
                    Case frm_Main.dgv_Log.ColumnCount - 1
                        '（３）最終列の時はタブを追加しない
                        strWrite &= strTemp

                    Case Else
                        '（４）それ以外の時はタブを追加する
                        strWrite &= strTemp & vbTab
                End Select

            Next

            ' (1)書き込み
            objSW.WriteLine(strWrite)

        Next

        ' (5)閉じる
        objSW.Close()
        objSW.Dispose()
        End Using

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Prepare_dgv_Task
    ''' 機能　　　　　　：dgv_Taskの準備、非表示にする
    ''' </summary>
    Public Sub prc_Prepare_dgv_Task()

        ' dgv_Task is a hidden, read-only store; the file and the controls move data in and out of
        ' it.
        With frm_Main.dgv_Task

            .Visible = False    '非表示にする

            .RowHeadersVisible = False

            .ReadOnly = True
            ' Without the new-row placeholder, RowCount equals the number of data rows, which the
            ' load index and write loops rely on.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

        End With

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Prepare_dgv_Log
    ''' 機能　　　　　　：dgv_Logの準備、非表示にする
    ''' </summary>
    Public Sub prc_Prepare_dgv_Log()

        ' Same hidden, read-only setup as dgv_Task, used as the store for log entries.
        With frm_Main.dgv_Log

            .Visible = False    '非表示にする

            .RowHeadersVisible = False

            .ReadOnly = True
            ' The log writer calls ToString on each cell, and a placeholder row would hold only
            ' Nothing.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

        End With

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Prepare_dgv_Task_Copied
    ''' 機能　　　　　　：dgv_Task_Copiedの初期設定
    ''' </summary>
    Public Sub prc_Prepare_dgv_Task_Copied()

        ' Unlike the hidden store, this grid is shown to the user, with fixed header and row
        ' heights and one full row selected at a time.
        With frm_Task.dgv_Task_Copied

            .Visible = True

            .RowHeadersVisible = False

            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersHeight = 40
            .RowTemplate.Height = 30

            .BackgroundColor = Color.FromName("Gainsboro")
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromName("AliceBlue")

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False

            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromName("Gainsboro")
            .RowHeadersDefaultCellStyle.BackColor = Color.FromName("Gainsboro")

            '全データ中央揃え（ヘッダー）
            For i_Col As Integer = 0 To .Columns.Count - 1
                .Columns(i_Col).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Every column is centered first; the two columns below are then set back to left
                ' alignment.
                .Columns(i_Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Next

            'フォルダパスのみ左揃え
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' Fill weights are shares of the grid width: columns 0 to 3 weigh 200+400+150+80 and
            ' the other 25 weigh 50 each, 2080 in all, so column 1 gets about 400/2080, near 19
            ' percent. Indexes run to 28, so the grid needs at least 29 columns.
            .Columns(0).FillWeight = 200
            .Columns(1).FillWeight = 400
            .Columns(2).FillWeight = 150
            .Columns(3).FillWeight = 80
            .Columns(4).FillWeight = 50
            .Columns(5).FillWeight = 50
            .Columns(6).FillWeight = 50
            .Columns(7).FillWeight = 50
            .Columns(8).FillWeight = 50
            .Columns(9).FillWeight = 50
            .Columns(10).FillWeight = 50
            .Columns(11).FillWeight = 50
            .Columns(12).FillWeight = 50
            .Columns(13).FillWeight = 50
            .Columns(14).FillWeight = 50
            .Columns(15).FillWeight = 50
            .Columns(16).FillWeight = 50
            .Columns(17).FillWeight = 50
            .Columns(18).FillWeight = 50
            .Columns(19).FillWeight = 50
            .Columns(20).FillWeight = 50
            .Columns(21).FillWeight = 50
            .Columns(22).FillWeight = 50
            .Columns(23).FillWeight = 50
            .Columns(24).FillWeight = 50
            .Columns(25).FillWeight = 50
            .Columns(26).FillWeight = 50
            .Columns(27).FillWeight = 50
            .Columns(28).FillWeight = 50

        End With

        ' Each column is set to Fill itself, so a mode set on a single column cannot override the
        ' grid-wide Fill.
        For i_Col As Integer = 0 To frm_Task.dgv_Task_Copied.ColumnCount - 1
            frm_Task.dgv_Task_Copied.Columns(i_Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Next

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Prepare_dgv_Log_Copied
    ''' 機能　　　　　　：dgv_Log_Copiedの初期設定
    ''' </summary>
    Public Sub prc_Prepare_dgv_Log_Copied()

        ' Built like dgv_Task_Copied, but with a 30-pixel header and a different alternating row
        ' color.
        With frm_Log.dgv_Log_Copied

            .Visible = True

            .RowHeadersVisible = False

            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False

            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersHeight = 30
            .RowTemplate.Height = 30

            .BackgroundColor = Color.FromName("Gainsboro")
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromName("Beige")

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False

            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromName("Gainsboro")
            .RowHeadersDefaultCellStyle.BackColor = Color.FromName("Gainsboro")

            '全データ中央揃え（ヘッダー）
            For i_Col As Integer = 0 To .Columns.Count - 1
                .Columns(i_Col).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            '列ごとに揃えを設定
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Column 2 is centered and the other three are left-aligned.
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' The weights total 780, so column 0 gets about 350/780, near 45 percent of the width,
            ' and the others share the rest.
            .Columns(0).FillWeight = 350
            .Columns(1).FillWeight = 150
            .Columns(2).FillWeight = 130
            .Columns(3).FillWeight = 150

        End With

        For i_Col As Integer = 0 To frm_Log.dgv_Log_Copied.ColumnCount - 1
            frm_Log.dgv_Log_Copied.Columns(i_Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Next

    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Prepare_dgv_OS
    ''' 機能　　　　　　：dgv_OSの初期設定
    ''' </summary>
    Public Sub prc_Prepare_dgv_OS()

        ' Sets up a two-column, borderless, read-only-looking list with only a vertical scroll
        ' bar; sorting by header click is turned off for both columns.
        With frm_PcInfo.dgv_OS

            .EnableHeadersVisualStyles = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            .BackgroundColor = Color.FromName("Honeydew")
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .GridColor = Color.FromName("Gray")
            .AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
            .AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None

            .RowHeadersVisible = False

            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False

            .ScrollBars = ScrollBars.Vertical

            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromName("Gainsboro")
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

            .ColumnHeadersVisible = True
            .ColumnHeadersHeight = 32

            .DefaultCellStyle.BackColor = Color.FromName("Honeydew")

            .RowTemplate.Height = 26
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' Weights 30 and 70 split the width 30 to 70 percent between the two columns.
            .Columns(0).FillWeight = 30
            .Columns(1).FillWeight = 70

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        End With
    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Prepare_dgv_Hardware
    ''' 機能　　　　　　：dgv_Hardwareの初期設定
    ''' </summary>
    Public Sub prc_Prepare_dgv_Hardware()

        ' Set up like dgv_OS but with taller rows and five columns, the last one hidden.
        With frm_PcInfo.dgv_Hardware

            .EnableHeadersVisualStyles = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            .BackgroundColor = Color.FromName("Honeydew")
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .GridColor = Color.FromName("Gray")
            .AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
            .AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None

            .RowHeadersVisible = False

            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False

            .ScrollBars = ScrollBars.Vertical

            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromName("Gainsboro")
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

            .ColumnHeadersVisible = True
            .ColumnHeadersHeight = 32

            .DefaultCellStyle.BackColor = Color.FromName("Honeydew")

            .RowTemplate.Height = 36
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' The weights total 100, so columns 0 to 3 take 25, 5, 50 and 20 percent of the
            ' visible width.
            .Columns(0).FillWeight = 25
            .Columns(1).FillWeight = 5
            .Columns(2).FillWeight = 50
            .Columns(3).FillWeight = 20

            ' Frozen columns stay in place while the other columns scroll horizontally.
            .Columns(0).Frozen = True
            .Columns(1).Frozen = True

            .Columns(3).Resizable = DataGridViewTriState.False

            ' Column 4 stays in the grid but is hidden, so the grid needs at least five columns.
            .Columns(4).Visible = False

        End With
    End Sub

    ''' <summary>
    ''' プロシージャー名：prc_Clear_dgv_OS_Hardware
    ''' 機能　　　　　　：dgv_OSとdgv_Hardwareの初期化
    ''' </summary>
    Public Sub prc_Clear_dgv_OS_Hardware()

        ' As in prc_Store_dgv_Log, the count is read once and row 0 is removed each time, so each
        ' grid ends empty.
        For i_Row As Integer = 0 To frm_PcInfo.dgv_OS.Rows.Count - 1
            frm_PcInfo.dgv_OS.Rows.RemoveAt(0)
        Next
        For i_Row As Integer = 0 To frm_PcInfo.dgv_Hardware.Rows.Count - 1
            frm_PcInfo.dgv_Hardware.Rows.RemoveAt(0)
        Next

    End Sub

End Class
