' Validates the task-schedule inputs on frm_Main before a task is saved and reports the result
' through the flag frm_Main.Is_Input_OK. prc_Input_Check is the entry point. It sets the flag True
' and runs the per-field range checks through prc_Check_Each_All. It then runs the file-name check
' and the cross-field rules, stopping at the first failure. A failing check sets the flag False
' and shows an error box; the field and cross-field checks also reset btn_Save_Task's back colour
' to color_Default. Some checks leave the flag untouched for a blank field, so they rely on it
' having been set True beforehand.
Imports System.Windows.Forms
Imports System.IO

Public Class cls_Check : Inherits frm_Main

    ''' <summary>
    ''' Accepts a blank hour without touching Is_Input_OK. Otherwise the text must be numeric and,
    ''' after CInt, within 0–23. CInt rounds, so "23.4" becomes 23 and passes, while "24" fails.
    ''' </summary>
    Public Sub prc_Check_Daily_Hour()
        If frm_Main.cmb_Daily_Hour.Text.Length > 0 Then
            If IsNumeric(frm_Main.cmb_Daily_Hour.Text) AndAlso CInt(frm_Main.cmb_Daily_Hour.Text) >= 0 AndAlso CInt(frm_Main.cmb_Daily_Hour.Text) <= 23 Then
                frm_Main.Is_Input_OK = True
            Else
                frm_Main.Is_Input_OK = False
                MessageBox.Show("「時」は、ブランク、もしくは 0～23 の範囲にしてください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the hour check, with the range 0–59; blank text leaves the flag as it was.
    ''' </summary>
    Public Sub prc_Check_Daily_Minutes()
        If frm_Main.cmb_Daily_Minutes.Text.Length > 0 Then
            If IsNumeric(frm_Main.cmb_Daily_Minutes.Text) AndAlso CInt(frm_Main.cmb_Daily_Minutes.Text) >= 0 AndAlso CInt(frm_Main.cmb_Daily_Minutes.Text) <= 59 Then
                frm_Main.Is_Input_OK = True
            Else
                frm_Main.Is_Input_OK = False
                MessageBox.Show("「分」は、ブランク、もしくは 0～59 の範囲にしてください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by the three monthly and the three yearly day boxes. Blank text and "末日" set the flag
    ''' True, and numbers 1–31 pass. The day is not checked against any month, so month 2 with day
    ''' 31 passes here.
    ''' </summary>
    Public Sub prc_Check_Day(ByVal strDay As String)

        ' While Is_Ignore_Event is True the check is skipped, and Is_Input_OK keeps whatever value
        ' it had.
        If frm_Main.Is_Ignore_Event = True Then Exit Sub

        If strDay.Length = 0 Then
            frm_Main.Is_Input_OK = True
        Else
            ' "末日" is accepted before the number test below.
            If strDay = "末日" Then
                frm_Main.Is_Input_OK = True
                Exit Sub
            End If
            ' Text that is not numeric gets the message below.
            If IsNumeric(strDay) AndAlso CInt(strDay) >= 1 AndAlso CInt(strDay) <= 31 Then
                frm_Main.Is_Input_OK = True
            Else
                frm_Main.Is_Input_OK = False
                MessageBox.Show("日を指定するなら、1～31 の範囲、あるいは「末日」にしてください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the flag True first and lets each of the three week-number boxes only lower it, so one
    ''' message covers any number of bad boxes. Blanks are allowed; for example "", "3", "6" fails
    ''' on the third box.
    ''' </summary>
    Public Sub prc_Check_Monthly_Week_N()

        frm_Main.Is_Input_OK = True

        With frm_Main
            If .cmb_Monthly_Week_N_1.Text.Length > 0 Then
                If Not IsNumeric(.cmb_Monthly_Week_N_1.Text) OrElse CInt(.cmb_Monthly_Week_N_1.Text) < 1 OrElse _
                    CInt(.cmb_Monthly_Week_N_1.Text) > 5 Then
                    .Is_Input_OK = False
                End If
            End If

            If .cmb_Monthly_Week_N_2.Text.Length > 0 Then
                If Not IsNumeric(.cmb_Monthly_Week_N_2.Text) OrElse CInt(.cmb_Monthly_Week_N_2.Text) < 1 OrElse _
                    CInt(.cmb_Monthly_Week_N_2.Text) > 5 Then
                    .Is_Input_OK = False
                End If
            End If

            If .cmb_Monthly_Week_N_3.Text.Length > 0 Then
                If Not IsNumeric(.cmb_Monthly_Week_N_3.Text) OrElse CInt(.cmb_Monthly_Week_N_3.Text) < 1 OrElse _
                    CInt(.cmb_Monthly_Week_N_3.Text) > 5 Then
                    .Is_Input_OK = False
                End If
            End If
        End With

        If frm_Main.Is_Input_OK = False Then
            MessageBox.Show("第 n 曜日を指定するなら、ｎ は 1～5 の範囲にしてください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
        End If

    End Sub

    Public Sub prc_Check_DayOfWeek()

        Dim OK_Count As Integer = 0

        With frm_Main
            ' Uses the first eight items of cmb_Weekly_DOW_1 as the valid entries for all six
            ' weekday boxes, weekly and monthly. Each box adds one for every item its text equals,
            ' so OK_Count is 6 only when each box matches exactly one item. A blank box counts
            ' only if one of these items is itself empty text, and a typed value outside the list
            ' leaves the count at 5 or less.
            For i As Integer = 0 To 7
                If .cmb_Weekly_DOW_1.Text = .cmb_Weekly_DOW_1.Items(i).ToString Then OK_Count += 1
                If .cmb_Weekly_DOW_2.Text = .cmb_Weekly_DOW_1.Items(i).ToString Then OK_Count += 1
                If .cmb_Weekly_DOW_3.Text = .cmb_Weekly_DOW_1.Items(i).ToString Then OK_Count += 1

                If .cmb_Monthly_DOW_1.Text = .cmb_Weekly_DOW_1.Items(i).ToString Then OK_Count += 1
                If .cmb_Monthly_DOW_2.Text = .cmb_Weekly_DOW_1.Items(i).ToString Then OK_Count += 1
                If .cmb_Monthly_DOW_3.Text = .cmb_Weekly_DOW_1.Items(i).ToString Then OK_Count += 1
            Next
        End With

        If OK_Count = 6 Then
            frm_Main.Is_Input_OK = True
        Else
            frm_Main.Is_Input_OK = False

            MessageBox.Show("正しい曜日を入力してください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)

            frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as prc_Check_Monthly_Week_N, with the range 1–12; the paired yearly day boxes
    ''' are checked separately by prc_Check_Day.
    ''' </summary>
    Public Sub prc_Check_Yearly_Month()

        frm_Main.Is_Input_OK = True

        With frm_Main
            If .cmb_Yearly_Month_1.Text.Length > 0 Then
                If Not IsNumeric(.cmb_Yearly_Month_1.Text) OrElse CInt(.cmb_Yearly_Month_1.Text) < 1 OrElse _
                    CInt(.cmb_Yearly_Month_1.Text) > 12 Then
                    .Is_Input_OK = False
                End If
            End If

            If .cmb_Yearly_Month_2.Text.Length > 0 Then
                If Not IsNumeric(.cmb_Yearly_Month_2.Text) OrElse CInt(.cmb_Yearly_Month_2.Text) < 1 OrElse _
                    CInt(.cmb_Yearly_Month_2.Text) > 12 Then
                    .Is_Input_OK = False
                End If
            End If

            If .cmb_Yearly_Month_3.Text.Length > 0 Then
                If Not IsNumeric(.cmb_Yearly_Month_3.Text) OrElse CInt(.cmb_Yearly_Month_3.Text) < 1 OrElse _
                    CInt(.cmb_Yearly_Month_3.Text) > 12 Then
                    .Is_Input_OK = False
                End If
            End If
        End With

        If frm_Main.Is_Input_OK = False Then
            MessageBox.Show("月は 1～12 の範囲にしてください。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
        End If

    End Sub

    ''' <summary>
    ''' Returns silently, leaving the flag as it is, for an empty name or one equal to an entry of
    ''' cmb_SystemTask. Because that match comes first, a system task name never goes through the
    ''' length or extension tests. Any other text must have at least four characters and contain a
    ''' period.
    ''' </summary>
    Public Sub prc_Check_cmb_FileName()
        If frm_Main.cmb_FileName.Text.Length = 0 Then Exit Sub

        Dim Tail4 As String
        Dim Index_of_exe As Integer
        Dim Exe_Path As String

        For i As Integer = 0 To frm_Main.cmb_SystemTask.Items.Count - 1
            If frm_Main.cmb_FileName.Text = frm_Main.cmb_SystemTask.Items(i).ToString Then
                Exit Sub
            End If
        Next

        If frm_Main.cmb_FileName.Text.Length < 4 Or _
            frm_Main.cmb_FileName.Text.Contains(".") = False Then
            ' This failure and the missing-file failure below leave btn_Save_Task's colour
            ' unchanged, unlike the other checks.
            frm_Main.Is_Input_OK = False
            MessageBox.Show("文字が４文字未満またはピリオドが含まれていません。" & vbCr & _
                "正しいファイル名とみなされません。", frm_Main.Text)
            Exit Sub
        End If

        ' URL なら・・・
        If cls_Function.fnc_is_URL(frm_Main.cmb_FileName.Text) = True Then
            Exit Sub
        End If

        ' The last four characters, lower-cased, pick out shortcut and batch files, which pass
        ' only if the file exists; for "Run.BAT", Tail4 is ".bat".
        Tail4 = frm_Main.cmb_FileName.Text.Substring( _
            frm_Main.cmb_FileName.Text.Length - 4, 4).ToLower

        If Tail4 = ".lnk" And File.Exists(frm_Main.cmb_FileName.Text) Then
            Exit Sub
        End If

        If Tail4 = ".bat" And File.Exists(frm_Main.cmb_FileName.Text) Then
            Exit Sub
        End If

        ' @Rem ファイル名のチェック
        If frm_Main.cmb_FileName.Text.Contains(".exe") = False And _
            File.Exists(frm_Main.cmb_FileName.Text) Then
            Exit Sub
        End If

        ' When the text contains ".exe", it is cut just after the first occurrence, so arguments
        ' after the program path are ignored. For example, "C:\Tools\app.exe -q" gives Exe_Path
        ' "C:\Tools\app.exe", and only that path must exist. An existing file without ".exe" in
        ' its text has already passed above.
        Index_of_exe = frm_Main.cmb_FileName.Text.ToLower.IndexOf(".exe")
        Exe_Path = frm_Main.cmb_FileName.Text.Substring(0, Index_of_exe + 4)

        If File.Exists(Exe_Path) = False Then
            MessageBox.Show("選択されているファイルは存在しません。" & vbCr & _
                "URL なら先頭に http:// などが必要です", "DalreZa", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            frm_Main.Is_Input_OK = False
        End If

    End Sub

    ''' <summary>
    ''' Entry point that resets Is_Input_OK to True and enables btn_Save_Task, then runs the checks
    ''' in a fixed order. It returns at the first failure, so at most one error box is shown per
    ''' call. Callers read Is_Input_OK afterwards, and the button stays enabled on every path.
    ''' </summary>
    Public Sub prc_Input_Check()

        frm_Main.Is_Input_OK = True
        frm_Main.btn_Save_Task.Enabled = True

        ' タスク名、キャッシュクリアされているか確認
        prc_Check_Each_All()
        ' Exiting here shows only the field check's message and keeps the file check from running
        ' on bad schedule values.
        If frm_Main.Is_Input_OK = False Then Exit Sub

        ' ファイル名チェック
        prc_Check_cmb_FileName()
        If frm_Main.Is_Input_OK = False Then Exit Sub

        ' 毎日を指定しているときは起動方法を
        ' 起動時刻または Windows 起動時から選択しなければならない
        If frm_Main.chk_Daily_YN.Checked = True Then

            ' Windows スタートアップフォルダにしか登録されない
            If frm_Main.rbt_Daily_WindowsStart.Checked = False And _
                frm_Main.rbt_Daily_HourMinutes.Checked = False Then
                MessageBox.Show("毎日・指定する場合は、Windows 起動時、または起動時刻を選択してください。", _
                    "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.Is_Input_OK = False
                frm_Main.btn_Save_Task.Enabled = True
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
                Exit Sub
            End If

        End If

        ' 起動時刻を選択しているなら、時、分を選択しなければならない
        If frm_Main.rbt_Daily_HourMinutes.Checked = True And _
            (frm_Main.cmb_Daily_Hour.Text.Length = 0 Or _
            frm_Main.cmb_Daily_Minutes.Text.Length = 0) Then
            ' Applies whenever the time radio button is checked, even if the daily box is not. One
            ' empty field is enough to fail, for example hour "8" with blank minutes.
            MessageBox.Show("入力にエラーがあります。起動時刻の時または分が未入力です。", _
                            "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frm_Main.Is_Input_OK = False
            frm_Main.btn_Save_Task.Enabled = True
            frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default

            Exit Sub
        End If

        ' 時刻指定でどのオプションも指定されていなければならない
        With frm_Main
            ' Each week-number box and its weekday box must both be filled or both be blank. "2"
            ' with a blank weekday fails, and so does a weekday with a blank number.
            If (.cmb_Monthly_Week_N_1.Text <> "" And .cmb_Monthly_DOW_1.Text = "") Or _
            (.cmb_Monthly_Week_N_2.Text <> "" And .cmb_Monthly_DOW_2.Text = "") Or _
            (.cmb_Monthly_Week_N_3.Text <> "" And .cmb_Monthly_DOW_3.Text = "") Or _
            (.cmb_Monthly_Week_N_1.Text = "" And .cmb_Monthly_DOW_1.Text <> "") Or _
            (.cmb_Monthly_Week_N_2.Text = "" And .cmb_Monthly_DOW_2.Text <> "") Or _
            (.cmb_Monthly_Week_N_3.Text = "" And .cmb_Monthly_DOW_3.Text <> "") Then
                MessageBox.Show("入力にエラーがあります。" & vbCr & "第ｎと曜日はセットで入力してください。", "DalreZa", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.Is_Input_OK = False
                frm_Main.btn_Save_Task.Enabled = True
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
                Exit Sub
            End If
        End With

        ' 年を指定しているなら月を選択しなければならない
        With frm_Main
            ' Same pairing rule for month and day in each yearly row; the values themselves were
            ' range-checked earlier.
            If (.cmb_Yearly_Month_1.Text <> "" And .cmb_Yearly_Day_1.Text = "") Or _
                (.cmb_Yearly_Month_2.Text <> "" And .cmb_Yearly_Day_2.Text = "") Or _
                (.cmb_Yearly_Month_3.Text <> "" And .cmb_Yearly_Day_3.Text = "") Or _
                (.cmb_Yearly_Month_1.Text = "" And .cmb_Yearly_Day_1.Text <> "") Or _
                (.cmb_Yearly_Month_2.Text = "" And .cmb_Yearly_Day_2.Text <> "") Or _
                (.cmb_Yearly_Month_3.Text = "" And .cmb_Yearly_Day_3.Text <> "") Then
                MessageBox.Show("入力にエラーがあります。" & vbCr & "月と日はセットで入力してください。", "DalreZa", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.Is_Input_OK = False
                frm_Main.btn_Save_Task.Enabled = True
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
                Exit Sub
            End If
        End With

        With frm_Main
            ' Fails only when Windows start is not chosen and every schedule box is blank; one
            ' filled box, or the Windows-start option, is enough to pass. This rule runs last, so
            ' it is reached only after all earlier checks passed.
            If .rbt_Daily_WindowsStart.Checked = False And _
                .cmb_Daily_Hour.Text.Length = 0 And _
                .cmb_Daily_Minutes.Text.Length = 0 And _
                .cmb_Weekly_DOW_1.Text.Length = 0 And _
                .cmb_Weekly_DOW_2.Text.Length = 0 And _
                .cmb_Weekly_DOW_3.Text.Length = 0 And _
                .cmb_Monthly_Day_1.Text.Length = 0 And _
                .cmb_Monthly_Day_2.Text.Length = 0 And _
                .cmb_Monthly_Day_3.Text.Length = 0 And _
                .cmb_Monthly_Week_N_1.Text.Length = 0 And _
                .cmb_Monthly_DOW_1.Text.Length = 0 And _
                .cmb_Monthly_Week_N_2.Text.Length = 0 And _
                .cmb_Monthly_DOW_2.Text.Length = 0 And _
                .cmb_Monthly_Week_N_3.Text.Length = 0 And _
                .cmb_Monthly_DOW_3.Text.Length = 0 And _
                .cmb_Yearly_Month_1.Text.Length = 0 And _
                .cmb_Yearly_Day_1.Text.Length = 0 And _
                .cmb_Yearly_Month_2.Text.Length = 0 And _
                .cmb_Yearly_Day_2.Text.Length = 0 And _
                .cmb_Yearly_Month_3.Text.Length = 0 And _
                .cmb_Yearly_Day_3.Text.Length = 0 Then
                MessageBox.Show("スケジュールが何も指定されていません" & vbCr & "スケジュールを入力してください。", _
                    "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frm_Main.Is_Input_OK = False
                frm_Main.btn_Save_Task.Enabled = True
                frm_Main.btn_Save_Task.BackColor = frm_Main.color_Default
            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs the per-field checks in order: hour, minutes, monthly days, week numbers, weekdays,
    ''' months, then yearly days. It stops at the first one that clears Is_Input_OK. Checks that
    ''' leave the flag untouched for blank input keep the True set by prc_Input_Check.
    ''' </summary>
    Private Sub prc_Check_Each_All()

        prc_Check_Daily_Hour()
        If frm_Main.Is_Input_OK = False Then Exit Sub
        prc_Check_Daily_Minutes()
        If frm_Main.Is_Input_OK = False Then Exit Sub

        prc_Check_Day(frm_Main.cmb_Monthly_Day_1.Text)
        If frm_Main.Is_Input_OK = False Then Exit Sub
        prc_Check_Day(frm_Main.cmb_Monthly_Day_2.Text)
        If frm_Main.Is_Input_OK = False Then Exit Sub
        prc_Check_Day(frm_Main.cmb_Monthly_Day_3.Text)
        If frm_Main.Is_Input_OK = False Then Exit Sub

        prc_Check_Monthly_Week_N()
        If frm_Main.Is_Input_OK = False Then Exit Sub

        prc_Check_DayOfWeek()
        If frm_Main.Is_Input_OK = False Then Exit Sub

        prc_Check_Yearly_Month()
        If frm_Main.Is_Input_OK = False Then Exit Sub

        prc_Check_Day(frm_Main.cmb_Yearly_Day_1.Text)
        If frm_Main.Is_Input_OK = False Then Exit Sub
        prc_Check_Day(frm_Main.cmb_Yearly_Day_2.Text)
        If frm_Main.Is_Input_OK = False Then Exit Sub
        prc_Check_Day(frm_Main.cmb_Yearly_Day_3.Text)
        If frm_Main.Is_Input_OK = False Then Exit Sub

    End Sub

End Class
