' Exports the main form's log grid rows dated up to a chosen end month to a CSV, TSV, XML or HTML
' file, then offers to delete those rows from the grid. Loading the form fills the month list with
' the last twelve months. Choosing a month sets endYearMonth, which the counting, every writer and
' the deletion all compare against the first seven characters of column 2 of each row. The export
' click asks for a folder, builds the file name, runs the writer for the checked format, offers to
' open the file and then offers the deletion, which rewrites the TSV log and refreshes the count.
' Form-level fields carry the path, format, delimiter and writers between these steps.
Imports System.IO
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO

Public Class frm_Export

    ''' <summary>
    ''' Starts from My.Settings.Export_Folder, or the desktop when that is empty, and is replaced by
    ''' the folder picked in the dialog.
    ''' </summary>
    Dim mySelectedPath As String        'エクスポート先フォルダー
    Dim ExportFileName As String        'エクスポートするファイル名（フルパス）
    Dim SelectedFormat As String        'エクスポート形式 [CSV or TSV or XML or HTML]
    Dim strDelimiter As String          'デリミタ
    Dim TextFile As StreamWriter
    Dim TextLine As String              '１行分のデータ
    Dim cellData As String              'セルデータ
    Dim xmlWtr As XmlTextWriter
    Dim Col_0 As String
    Dim Col_1 As String
    Dim Col_2 As String
    Dim Col_3 As String
    Dim Col_4 As String
    Dim Col_5 As String
    ''' <summary>
    ''' Compared as a string with the first seven characters of column 2. Because both are
    ''' fixed-width and zero-padded in the same yyyy/MM shape, string order matches month order.
    ''' </summary>
    Dim endYearMonth As String          '終了年月 (yyyy/MM)
    ''' <summary>
    ''' Set only by prc_Display_Target_Count; zero keeps btn_Export disabled.
    ''' </summary>
    Dim recCount As Integer             'エクスポート対象のレコード数

    Private Sub frm_Export_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rbt_CSV.Checked = True
        lbl_Target_Count.Text = ""
        ' Export stays off until a month is chosen and at least one row qualifies.
        btn_Export.Enabled = False
        prc_Create_cmb_YearMonth()
    End Sub

    ''' <summary>
    ''' 過去12ヶ月分の年月（YYYY年MM月）を cmb_YearMonth に格納する処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub prc_Create_cmb_YearMonth()
        Dim myDate As Date
        Dim yyyyMM_Last As String
        Dim i As Integer

        ' 過去の一覧を表示していた場合、クリア
        For i = 0 To cmb_YearMonth.Items.Count - 1
            ' The loop bound is evaluated once, so removing index 0 that many times empties the
            ' list whatever its size.
            cmb_YearMonth.Items.RemoveAt(0)
        Next i

        myDate = Date.Now

        ' 過去の年月をコンボボックスに格納
        For i = 12 To 1 Step -1
            yyyyMM_Last = myDate.AddMonths(i * -1).ToString("yyyy年MM月")
            cmb_YearMonth.Items.Add(yyyyMM_Last)
        Next i

    End Sub

    ' Mono raises no TextChanged when a DropDownList's choice changes, so the user's choice is handled
    ' too (SelectionChangeCommitted, which the clearing of the list does not raise).
    Private Sub cmb_YearMonth_TextChanged(sender As Object, e As EventArgs) Handles cmb_YearMonth.TextChanged, cmb_YearMonth.SelectionChangeCommitted
        ' In "yyyy年MM月" index 4 is 年, so characters 0-3 give the year and 5-6 the month. For
        ' example, "2023年11月" becomes "2023/11".
        endYearMonth = cmb_YearMonth.Text.Substring(0, 4) & "/" & cmb_YearMonth.Text.Substring(5, 2)
        prc_Display_Target_Count()
        If recCount = 0 Then
            btn_Export.Enabled = False
        Else
            btn_Export.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Counts every row whose month is the end month or earlier, not only rows of that month.
    ''' Column 2 must hold at least seven characters, or Substring throws.
    ''' </summary>
    Private Sub prc_Display_Target_Count()
        recCount = 0

        With frm_Main
            For i = 0 To .dgv_Log.RowCount - 1
                ' Not > means the row's month is less than or equal to endYearMonth. The writers
                ' use this same test, so the file holds exactly the counted rows.
                If Not .dgv_Log.Item(2, i).Value.ToString.Substring(0, 7) > endYearMonth Then
                    recCount += 1
                End If
            Next i
        End With

        If recCount = 0 Then
            lbl_Target_Count.Text = "（該当なし）"
        Else
            ' "#,##0" adds thousands separators, so 1234 shows as "(1,234 件)".
            lbl_Target_Count.Text = "(" & recCount.ToString("#,##0") & " 件)"
        End If

    End Sub

    Private Sub frm_Export_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' ログ一覧表示中ならそのフォームをアクティブにする
        If frm_Log.Is_frmLog_Opened Then
            frm_Log.Visible = True
            frm_Log.Is_frmLog_Opened = False
        End If

    End Sub

    Private Sub btn_Export_Click(sender As Object, e As EventArgs) Handles btn_Export.Click

        '年月未選択
        If cmb_YearMonth.Text.Length = 0 Then
            MessageBox.Show("年月を指定してください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' My.Settings.Export_Folder が空なら デスクトップを出力先にする
        If My.Settings.Export_Folder = "" Then
            My.Settings.Export_Folder = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
            mySelectedPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        Else
            mySelectedPath = My.Settings.Export_Folder
        End If

        Dim myStr As String
        With FolderBrowserDialog1
            .Description = "エクスポート先のフォルダーを選択してください。"
            .ShowNewFolderButton = True
            .SelectedPath = mySelectedPath
        End With

        ' On cancel nothing is written and the delete prompt is never reached.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            mySelectedPath = FolderBrowserDialog1.SelectedPath
            My.Settings.Export_Folder = FolderBrowserDialog1.SelectedPath
        Else
            '（キャンセル時）
            Exit Sub
        End If


        ' For example, "2024/03" gives "DalreZaLog_Until_2024-03" plus the extension for the chosen
        ' format.
        myStr = "DalreZaLog_Until_" & endYearMonth.Substring(0, 4) & "-" & endYearMonth.Substring(5, 2)
        ' The checked radio button picks the writer. CSV and TSV share one writer and differ only
        ' in delimiter and extension.
        If rbt_CSV.Checked = True Then
            SelectedFormat = "CSV"
            strDelimiter = ","
            ' The folder and file name are joined with a literal backslash.
            ExportFileName = mySelectedPath & "\" & myStr & ".csv"
            prc_Export_CSV_TSV()
        End If

        If rbt_TSV.Checked = True Then
            SelectedFormat = "TSV"
            strDelimiter = vbTab
            ExportFileName = mySelectedPath & "\" & myStr & ".txt"
            prc_Export_CSV_TSV()
        End If

        If rbt_XML.Checked = True Then
            SelectedFormat = "XML"
            ExportFileName = mySelectedPath & "\" & myStr & ".xml"
            prc_Export_XML()
        End If

        If rbt_HTML.Checked = True Then
            SelectedFormat = "HTML"
            ExportFileName = mySelectedPath & "\" & myStr & ".html"
            prc_Export_HTML()
        End If

        ' Both steps read ExportFileName, SelectedFormat and endYearMonth as set above, so they
        ' must run after the writer.
        prc_Display_Msg()
        prc_Delete_Log()
    End Sub

    ''' <summary>
    ''' CSV もしくは TSV 形式でログをエクスポート
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub prc_Export_CSV_TSV()
        Dim i, j As Integer

        ' False overwrites any existing file. Encoding.UTF8 makes the StreamWriter write a
        ' byte-order mark first.
        TextFile = New StreamWriter(ExportFileName, False, System.Text.Encoding.UTF8)

        TextLine = ""

        'ヘッダー出力
        With frm_Main
            For i = 0 To .dgv_Log.ColumnCount - 1
                ' A delimiter follows every column name except the last, so the header has
                ' ColumnCount-1 delimiters.
                If i = .dgv_Log.ColumnCount - 1 Then
                    TextLine &= .dgv_Log.Columns(i).Name
                Else
                    TextLine &= .dgv_Log.Columns(i).Name & strDelimiter
                End If
            Next i
            TextFile.WriteLine(TextLine)
        End With

        'データ出力
        With frm_Main
            For i = 0 To .dgv_Log.RowCount - 1
                If Not .dgv_Log.Item(2, i).Value.ToString.Substring(0, 7) > endYearMonth Then
                    TextLine = ""
                    For j = 0 To .dgv_Log.ColumnCount - 1
                        ' Every data cell is wrapped in double quotes, with its own quotes doubled, and
                        ' DBNull gives an empty quoted field. The header row above is written unquoted.
                        If IsDBNull(.dgv_Log.Item(j, i).Value) Then
                            cellData = """" & """"
                        Else
                            cellData = """" & .dgv_Log.Item(j, i).Value.ToString.Replace("""", """""") & """"
                        End If
                        ' The case expression is the last column index, so only the final cell
                        ' gets no trailing delimiter.
                        Select Case j
                            Case .dgv_Log.ColumnCount - 1
                                TextLine &= cellData
                            Case Else
                                TextLine &= cellData & strDelimiter
                        End Select
                    Next j
                    TextFile.WriteLine(TextLine)
                End If
            Next i
        End With

        ' Close flushes the buffered lines to disk. Without it the file could be left short.
        TextFile.Close()
        TextFile.Dispose()
    End Sub

    ''' <summary>
    ''' XML形式でログをエクスポート
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub prc_Export_XML()
        ' WriteStartDocument(True) writes the XML declaration with standalone="yes". Indented
        ' formatting with 4 puts each element on its own line, four spaces per level.
        xmlWtr = New XmlTextWriter(ExportFileName, System.Text.Encoding.UTF8)
        xmlWtr.WriteStartDocument(True)
        xmlWtr.Formatting = Formatting.Indented
        xmlWtr.Indentation = 4

        ' One root element wraps a Line element for each qualifying row.
        xmlWtr.WriteStartElement("DalreZa_Log")
        With frm_Main
            For i = 0 To .dgv_Log.RowCount - 1
                If Not .dgv_Log.Item(2, i).Value.ToString.Substring(0, 7) > endYearMonth Then
                    ' Only columns 0 to 3 reach the XML file. ToString on a DBNull cell gives an
                    ' empty string.
                    Col_0 = .dgv_Log.Item(0, i).Value.ToString
                    Col_1 = .dgv_Log.Item(1, i).Value.ToString
                    Col_2 = .dgv_Log.Item(2, i).Value.ToString
                    Col_3 = .dgv_Log.Item(3, i).Value.ToString

                    xmlWtr.WriteStartElement("Line")
                    prc_CreateNode(Col_0, Col_1, Col_2, Col_3, Col_4, Col_5, xmlWtr)
                    xmlWtr.WriteEndElement()
                End If
            Next i
        End With
        xmlWtr.WriteEndElement()
        xmlWtr.WriteEndDocument()

        xmlWtr.Flush()
        xmlWtr.Close()
        xmlWtr.Dispose()
    End Sub

    ''' <summary>
    ''' Writes one element per column 0 to 3, named after the grid column, with the cell text as
    ''' content. WriteString escapes characters such as &amp; and &lt; itself.
    ''' </summary>
    Private Sub prc_CreateNode(ByVal col_0 As String, ByVal col_1 As String, ByVal col_2 As String, ByVal col_3 As String, ByVal col_4 As String, ByVal col_5 As String, ByVal writer As XmlTextWriter)
        With frm_Main
            xmlWtr.WriteStartElement(.dgv_Log.Columns(0).Name)
            xmlWtr.WriteString(col_0)
            xmlWtr.WriteEndElement()

            xmlWtr.WriteStartElement(.dgv_Log.Columns(1).Name)
            xmlWtr.WriteString(col_1)
            xmlWtr.WriteEndElement()

            xmlWtr.WriteStartElement(.dgv_Log.Columns(2).Name)
            xmlWtr.WriteString(col_2)
            xmlWtr.WriteEndElement()

            xmlWtr.WriteStartElement(.dgv_Log.Columns(3).Name)
            xmlWtr.WriteString(col_3)
            xmlWtr.WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' HTML形式でログをエクスポート
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub prc_Export_HTML()
        Dim i, j As Integer

        ' Same UTF-8 encoding and overwrite rule as the CSV/TSV writer.
        TextFile = New StreamWriter(ExportFileName, False, System.Text.Encoding.GetEncoding("UTF-8"))

        'ヘッダー
        TextFile.WriteLine("<html>")
        TextFile.WriteLine("<head>")
        ' Each meta tag is split across two lines. HTML treats the line break inside a tag as
        ' ordinary whitespace.
        TextFile.WriteLine("<meta http-equiv=""Content-Language"" ")
        TextFile.WriteLine("content=""ja"">")
        TextFile.WriteLine("<meta http-equiv=""Content-Type"" ")
        TextFile.WriteLine("content=""text/html;charset=UTF-8"">")
        TextFile.WriteLine("<meta name=""author"" content=""prilavo (bravelor)"">")
        TextFile.WriteLine("<title>DalreZa (App Loader/Launcher at Intervals for Software) by Bravelor</title>")

        TextFile.WriteLine("</head>")
        TextFile.WriteLine("<body>")
        TextFile.WriteLine("<table border=""1"" cellspacing=""0"" ")
        TextFile.WriteLine("style=""table-layout:auto;"">")

        'カラム名
        TextFile.Write("<tr>")
        With frm_Main
            Dim myStr As String
            For i = 0 To .dgv_Log.ColumnCount - 1
                ' The "Exp_" prefix is removed from header names. A name left empty becomes a
                ' space, then &nbsp;, so the cell still has content.
                myStr = Replace(.dgv_Log.Columns(i).Name, "Exp_", "")
                If myStr = "" Then
                    myStr = " "
                End If
                ' "&" must be escaped before "<" and ">", or the "&" inside "&lt;" and "&gt;"
                ' would be escaped again into "&amp;lt;".
                myStr = myStr.Replace("&", "&amp;")          '「&」
                myStr = myStr.Replace("<", "&lt;")           '「<」
                myStr = myStr.Replace(">", "&gt;")           '「>」
                ' &nbsp; keeps runs of spaces, which HTML would otherwise collapse into one.
                myStr = myStr.Replace(" ", "&nbsp;")         '半角スペース

                TextFile.Write("<td>")
                TextFile.Write(myStr)
                TextFile.Write("</td>")
            Next i
        End With
        TextFile.Write("</tr>")
        TextFile.Write(vbNewLine)

        'データ
        With frm_Main
            For i = 0 To .dgv_Log.RowCount - 1
                If Not .dgv_Log.Item(2, i).Value.ToString.Substring(0, 7) > endYearMonth Then
                    TextFile.Write("<tr>")
                    For j = 0 To .dgv_Log.ColumnCount - 1
                        Dim myStr = ""
                        ' A Nothing cell becomes a single space, and a DBNull cell's empty
                        ' ToString is turned into one below. Either way it ends up as &nbsp;, the
                        ' same as an empty header.
                        If .dgv_Log.Item(j, i).Value IsNot Nothing Then
                            myStr = .dgv_Log.Item(j, i).Value.ToString
                        End If
                        If myStr = "" Then
                            myStr = " "
                        End If
                        'Replace処理
                        myStr = myStr.Replace("&", "&amp;")          '「&」
                        myStr = myStr.Replace("<", "&lt;")           '「<」
                        myStr = myStr.Replace(">", "&gt;")           '「>」
                        myStr = myStr.Replace(" ", "&nbsp;")         '半角スペース

                        TextFile.Write("<td>")
                        TextFile.Write(myStr)
                        TextFile.Write("</td>")
                    Next j
                    TextFile.Write("</tr>")
                    ' Each row is written on its own line, with its cells kept on that line.
                    TextFile.Write(vbNewLine)
                End If
            Next i
        End With

        TextFile.WriteLine("</table>")
        TextFile.WriteLine("</body>")
        TextFile.WriteLine("</html>")
        TextFile.Close()
        TextFile.Dispose()
    End Sub

    Private Sub prc_Display_Msg()

        ' The prompt shows the full path and format. Yes hands the path to
        ' cls_Function.fnc_Open_File_or_URL.
        If MessageBox.Show(ExportFileName & vbCr & vbCr _
                           & SelectedFormat & " 形式でエクスポートしました。" & vbCr _
                           & vbCr _
                           & "ファイルを開きますか？",
                           "DalreZa", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) _
                      = DialogResult.Yes Then

            cls_Function.fnc_Open_File_or_URL(ExportFileName)

        End If

    End Sub

    ''' <summary>
    ''' Removes the exported rows from the grid, saves what remains and reports both counts. It runs
    ''' only after an export, and No leaves the grid untouched.
    ''' </summary>
    Private Sub prc_Delete_Log()

        Dim delCount As Integer = 0

        If MessageBox.Show("エクスポート済みのログ（DalreZa 内部のログ）を削除しますか？" & vbCr _
                           & "（エクスポートしたファイルは削除されずに残ります）",
                           "DalreZa", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                      = DialogResult.No Then
            Exit Sub
        End If

        With frm_Main
            ' After the ascending sort the qualifying rows sit at the front, so the loop always
            ' tests and removes row 0. Its counter only caps the passes at the starting row count.
            ' For example, with 5 rows of which 3 qualify, three rows are removed, the fourth pass
            ' stops, and delCount is 3.
            .dgv_Log.Sort(.dgv_Log.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
            'dgv_Log はソートされているので、該当しない日付になった時点でループを抜ける
            For i = .dgv_Log.RowCount - 1 To 0 Step -1
                If .dgv_Log.Item(2, 0).Value.ToString.Substring(0, 7) > endYearMonth Then
                    Exit For
                Else
                    .dgv_Log.Rows.RemoveAt(0)
                    delCount += 1
                End If
            Next i

            ' 昇順で並び替えた dgv_Log をそのまま TSV ファイルに出力すると、新しいものが末尾にあって使いづらいので
            ' 降順に並び替えてから TSV 出力処理を呼び出す
            .dgv_Log.Sort(.dgv_Log.Columns(2), System.ComponentModel.ListSortDirection.Descending)
            ' Writes the remaining, newest-first rows back out as the stored TSV log.
            cls_DGV.prc_Output_TSV_Log()
            MessageBox.Show("【実行結果】" & vbCr _
                          & vbCr _
                          & "　　削除：" & delCount.ToString("#,##0 件 ／ ") _
                          & "残り：" & .dgv_Log.RowCount.ToString("#,##0 件"),
                           "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Recounts against the shortened log, so the label reflects the rows that remain; with
            ' none left for the month, export is disabled again.
            prc_Display_Target_Count()
            ' The button is only disabled here, never re-enabled, because deleting can only lower
            ' the count.
            If recCount = 0 Then btn_Export.Enabled = False

            ' ログ一覧が表示中なら件数を更新表示する
            If frm_Log.Visible Then
                ' Keeps the log list's count label in step with the shortened grid when that form
                ' is showing.
                frm_Log.lbl_Log_Count.Text = .dgv_Log.RowCount.ToString("#,##0 件")
            End If

        End With

    End Sub

End Class
