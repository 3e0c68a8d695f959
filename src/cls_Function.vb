''' <summary>
''' Helper routines for the main form: the ordinal of a date's weekday within its month, lookups
''' against the second column of frm_Main.dgv_Task, rough URL detection, battery presence, resolving
''' shortcut targets, opening files, URLs or mail links, and checks on schedule field text. The grid
''' lookups read the form's current rows, so their results follow whatever the grid holds at call
''' time. prc_Send_MailTo builds a mailto link and opens it through fnc_Open_File_or_URL. The field
''' checks take strings and accept an empty value as valid.
''' </summary>
Public Class cls_Function
    Inherits frm_Main


    ' Return WeekNo of Today 
    Public Function fnc_Get_WeekNo(todaysDate As Date) As Integer
        ' Holds the date's week of year, the week of year of the month's first day, and a 0/1
        ' correction; the result is which occurrence of its weekday the date is in the month.
        Dim weekNo(2) As Integer
        weekNo(0) = DatePart("ww", todaysDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Dim firstOfMonth As New Date(Year(todaysDate), Month(todaysDate), 1)
        weekNo(1) = DatePart("ww", firstOfMonth, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        ' Example: the 1st is a Wednesday. Friday the 10th has a week difference of 1 and is later
        ' in the week than Wednesday, so it gets 1 + 1 = 2. Sunday the 12th has a difference of 2
        ' and is earlier, so it gets 2 + 0 = 2.
        If (Weekday(todaysDate, FirstDayOfWeek.Sunday) < Weekday(firstOfMonth,
                                                                 FirstDayOfWeek.Sunday)) Then
            weekNo(2) = 0
        Else
            weekNo(2) = 1
        End If
        Return weekNo(0) - weekNo(1) + weekNo(2)
    End Function

    ' Return True if schedule exists
    Public Function fnc_Is_Exist_Schedule(prmText As String) As Boolean
        ' Matches the whole text of column 1 and stops at the first matching row.
        For i As Integer = 0 To frm_Main.dgv_Task.RowCount - 1
            If prmText = frm_Main.dgv_Task.Item(1, i).Value.ToString Then
                Return True
            End If
        Next
        Return False
    End Function

    ' Return index No.  if schedule exists
    Public Function fnc_Index_of_Schedule(prmText As String) As Integer
        For i As Integer = 0 To frm_Main.dgv_Task.RowCount - 1
            If prmText = frm_Main.dgv_Task.Item(1, i).Value.ToString Then
                Return i
            End If
        Next
        ' When no row matches, -9 is returned, so callers must test for -9 rather than -1.
        Return -9
    End Function


    ' Return True if input text as URL format
    Public Function fnc_is_URL(prmText As String) As Boolean
        ' The text needs at least four characters, or Substring throws.
        Dim startStr As String = prmText.Substring(0, 4).ToLower
        Dim charCount As Integer = prmText.Length
        Dim endStr As String = prmText.Substring(charCount - 4, 4).ToLower
        Dim endChar As String = prmText.Substring(charCount - 1, 1).ToLower

        If Not (startStr <> "http" AndAlso startStr <> "www." AndAlso
            endStr <> "html" AndAlso endStr <> ".htm" AndAlso
            endStr <> "aspx") OrElse endChar = "/" Then
            Return True
        Else
            Return False
        End If
    End Function


    ' Is Exist Any Battery
    Public Function Is_Battery_Exist() As Boolean
        Dim sts As System.Windows.Forms.BatteryChargeStatus
        sts = SystemInformation.PowerStatus.BatteryChargeStatus

        ' An Unknown status is counted as having no battery.
        If sts = Windows.Forms.BatteryChargeStatus.NoSystemBattery OrElse
            sts = Windows.Forms.BatteryChargeStatus.Unknown Then
            Return False
        Else
            Return True
        End If
    End Function

    ' Get target path from desktop Link
    Public Function fnc_Get_TargetPath_from_Link(prmFileName As String) As String
        ' Uses the Windows Script Host COM object, whose CreateShortcut loads the existing .lnk
        ' file so its target can be read.
        Dim wsh As New IWshRuntimeLibrary.IWshShell_Class
        Dim lnk As IWshRuntimeLibrary.IWshShortcut_Class _
                    = CType(wsh.CreateShortcut(prmFileName),
                            IWshRuntimeLibrary.IWshShortcut_Class)
        Return lnk.TargetPath
    End Function


    ' Open a file, a URL or a mailto: link with the desktop's opener, as the shell does; True if it started
    Public Function fnc_Open_File_or_URL(prmURL As String) As Boolean
        Try
            ' Process.Start returns Nothing when no new process is started, which gives False.
            Return Process.Start(prmURL) IsNot Nothing
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono finds the desktop's opener but does not start it, and refuses a file without its
            ' run bit (a document), so the opener is started here, with a path it can open.
            Return Process.Start(New ProcessStartInfo("xdg-open", """" & prmURL.Replace("\", "/") & """") With {.UseShellExecute = False}) IsNot Nothing
        End Try
    End Function

    ' Hand a mail to the user's mail program
    Public Sub prc_Send_MailTo(prmAddress As String, prmSubject As String, prmBody As String)
        ' Only the subject and body are escaped; the address goes into the link as given.
        fnc_Open_File_or_URL("mailto:" & prmAddress &
                             "?subject=" & Uri.EscapeDataString(prmSubject) &
                             "&body=" & Uri.EscapeDataString(prmBody))
    End Sub

    ' Check Month
    Public Function fnc_IsValid_Month(month As String) As Boolean
        If month = "" Then
            Return True
        Else
            ' OrElse makes sure CInt only runs on numeric text. CInt rounds, so "12.4" passes as
            ' 12.
            If Not IsNumeric(month) OrElse CInt(month) < 1 OrElse CInt(month) > 12 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ' Check Day of Week
    Public Function fnc_IsValid_DOW(dow As String) As Boolean
        ' Index 0 is the empty string, so an empty day-of-week is accepted.
        Dim arrDaysOfWeek() As String = {"", "月", "火", "水", "木", "金", "土", "日"}
        Dim matchCount As Integer = 0
        For i As Integer = 0 To 7
            If dow = arrDaysOfWeek(i) Then
                matchCount += 1
            End If
        Next
        If matchCount = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ' Check Day
    Public Function fnc_IsValid_Day(day As String) As Boolean
        ' Accepts the token 末日 or any number from 1 to 31, without checking whether the month has
        ' that many days.
        If day = "" OrElse day = "末日" Then
            Return True
        Else
            If Not IsNumeric(day) OrElse CInt(day) < 1 OrElse CInt(day) > 31 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ' Check Hour
    Public Function fnc_IsValid_Hour(hour As String) As Boolean
        If hour = "" Then
            Return True
        Else
            ' Valid hours run from 0 to 23.
            If Not IsNumeric(hour) OrElse CInt(hour) < 0 OrElse CInt(hour) > 23 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ' Check Minute
    Public Function fnc_IsValid_Minute(minute As String) As Boolean
        If minute = "" Then
            Return True
        Else
            ' Valid minutes run from 0 to 59.
            If Not IsNumeric(minute) OrElse CInt(minute) < 0 OrElse CInt(minute) > 59 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

End Class
