Imports System.Threading
Imports System.IO
Imports System.Text
Imports System.Net

Public Class frm_LiveUpdate : Inherits Form

    ''' <summary>
    ''' Product version of the executing assembly, read on load; it is both shown to the user and
    ''' parsed as a Version in prc_Compare_Version.
    ''' </summary>
    Private App_PCVersion As String
    ''' <summary>
    ''' Folder where the current executable is renamed to DalreZa_Old.exe and replaced by the
    ''' installer's output.
    ''' </summary>
    Private App_InstallPath As String = Application.StartupPath
    Private App_URI_VersionText As String = "http://vendor.example/software/download/DalreZa/Version.txt"
    Private App_URI_AppFile As String = "https://vendor.example/software/download/DalreZa/DalreZa_New.exe"
    Private App_HistoryURI As String = "http://vendor.example/software/history/history_DalreZa.html"

    Public Is_Connected_Yes As Boolean
    Public Is_Exist_NewVersion As Boolean
    ''' <summary>
    ''' Set to True when either download fails; it selects no message in the load handler and stops
    ''' the update click before the installer runs.
    ''' </summary>
    Public Is_Exist_Error As Boolean = False

    Dim myWebClient As New WebClient()
    Dim StreamReader_Text As StreamReader
    ''' <summary>
    ''' Raw server text, kept so the label can show the offered version.
    ''' </summary>
    Dim str_Server_Version As String = ""

    Private Sub frm_LiveUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFVI As FileVersionInfo
        myFVI = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        App_PCVersion = myFVI.ProductVersion

        ' Returns only after a connection succeeds or the user declines to retry, leaving
        ' Is_Connected_Yes set accordingly.
        Call prc_Check_Connection()

        If Is_Connected_Yes = True Then
            ' The folder must exist before prc_Compare_Version downloads into it.
            Call prc_Create_Temp_Folder()
            Call prc_Compare_Version()
            ' When the version file could not be fetched, neither branch runs, so the labels keep
            ' their designer text after the error box.
            If Is_Exist_NewVersion = True Then
                lbl_msg.Text = "アップデートできます。" & vbCr & "［実行］ボタンをクリックしてください。"
                lbl_Version.Text = "現在 ver. " + App_PCVersion + vbCr + "最新 ver. " + str_Server_Version
                btn_Close.BackColor = Color.Gainsboro
                btn_Execute_Update.Enabled = True
                btn_Execute_Update.BackColor = Color.YellowGreen
                btn_Execute_Update.Focus()
            ElseIf Is_Exist_Error = False Then
                lbl_msg.Text = "最新版（Ver. " + App_PCVersion + "）をお使いです。" & vbCr & "アップデートする必要はありません。"
                lbl_Version.Text = ""
                btn_Execute_Update.Enabled = False
                btn_Execute_Update.BackColor = Color.Gainsboro
                btn_Close.BackColor = Color.YellowGreen
                btn_Close.Focus()
            End If
        Else
            lbl_msg.Text = "インターネットに接続していません。"
        End If
    End Sub

    Private Sub prc_Create_Temp_Folder()
        ' ** Tempフォルダがないときは作成する。
        If Directory.Exists("C:\temp\DalreZa") = False Then
            Directory.CreateDirectory("C:\temp\DalreZa")
        End If
    End Sub

    Sub prc_Compare_Version()
        Try
            myWebClient.DownloadFile(App_URI_VersionText, "C:\temp\DalreZa\Version.txt")
        Catch ex As Exception
            MessageBox.Show("サーバーからバージョン情報を取得できませんでした。" & Chr(13) & "サンプル工房にご連絡ください。", "DalreZa")
            btn_Execute_Update.Enabled = False
            Is_Exist_Error = True
            Exit Sub
        End Try
        ' Encoding.Default reads the file in the system's ANSI code page.
        StreamReader_Text = New StreamReader("C:\temp\DalreZa\Version.txt", Encoding.Default)
        str_Server_Version = StreamReader_Text.ReadToEnd()
        StreamReader_Text.Close()

        Dim Server_Version As Version = Nothing
        ' Trim drops the line break a text file usually ends with; for example "1.3.0" read from
        ' the server against a local "1.2.5" compares greater, so the update is offered, while
        ' text that does not parse counts as no update.
        If Version.TryParse(str_Server_Version.Trim, Server_Version) AndAlso Server_Version > New Version(App_PCVersion) Then
            ' ** サーバーのバージョンのほうが高い。
            Is_Exist_NewVersion = True
            btn_Execute_Update.Enabled = True
        Else
            Is_Exist_NewVersion = False
            btn_Execute_Update.Enabled = False
        End If
    End Sub

    Private Sub btn_Execute_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Execute_Update.Click
        ' Disabled first because the download and install below block the UI thread and a second
        ' click must not start them again.
        btn_Execute_Update.Enabled = False
        Call prc_Download()
        If Is_Exist_Error = True Then Exit Sub

        ' Process1 is a component on this form; WaitForExit keeps the swap below from starting
        ' before the installer has finished.
        Process1.StartInfo.FileName = "C:\temp\DalreZa\DalreZa_New.exe"
        Process1.Start()
        Process1.WaitForExit()

        ' Without the installer's new file the running program is left in place.
        If System.IO.File.Exists("C:\temp\DalreZa\DalreZa.exe") = False Then Exit Sub
        ' Any backup left by an earlier update is removed so the rename below has a free name.
        If System.IO.File.Exists(App_InstallPath & "\DalreZa_Old.exe") Then IO.File.Delete(App_InstallPath & "\DalreZa_Old.exe")
        ' The running executable is moved aside rather than overwritten; File.Copy without
        ' overwrite then needs the original name to be free, which this rename provides.
        My.Computer.FileSystem.RenameFile(App_InstallPath & "\DalreZa.exe", "DalreZa_Old.exe")
        System.IO.File.Copy("C:\temp\DalreZa\DalreZa.exe", App_InstallPath & "\DalreZa.exe")

        Call prc_Confirm_Restart()
    End Sub

    Sub prc_Download()
        ' Removing a previous installer ensures the file started later comes from this download.
        If System.IO.File.Exists("C:\temp\DalreZa\DalreZa_New.exe") Then IO.File.Delete("C:\temp\DalreZa\DalreZa_New.exe")
        Try
            myWebClient.DownloadFile(App_URI_AppFile, "C:\temp\DalreZa\DalreZa_New.exe")
        Catch ex As Exception
            MessageBox.Show("［frm_LiveUpdate］prc_Download" & vbCr & _
                            "最新版をダウンロードできませんでした。" & vbCr & _
                            "サンプル工房にご連絡ください。" & vbCr & vbCr & ex.Message)
            Is_Exist_Error = True
            Exit Sub
        End Try
    End Sub

    Sub prc_Confirm_Restart()
        ' ** 再起動するか？
        If MessageBox.Show("ライブアップデートが完了しました。" & vbCr & _
            "DalreZa を自動的に再起動しますか？", "DalreZa", _
            MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
            Me.Close()
            Exit Sub
        End If

        ' Both forms are closed before Application.Restart, and the one-second pause gives them
        ' time to shut down.
        Me.Close()
        frm_Main.Close()
        Try
            Thread.Sleep(1000)
            System.Windows.Forms.Application.Restart()
        Catch ex As Exception
            MessageBox.Show("DalreZa の再起動ができません。" & vbCr & _
                            "手動で起動してください。")
        End Try
    End Sub

    Private Sub btn_History_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_History.Click
        With frm_WebBrowser
            .Text = "DalreZa Lightweight Browser"
            ' Loading a blank page first clears whatever the shared browser form showed last.
            .WebBrowser1.Navigate("about:blank")
            .WebBrowser1.Navigate(New Uri(App_HistoryURI))
            .lbl_URI.Text = "DalreZa"
            .ShowDialog()
        End With
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Sub prc_Check_Connection()
        If Me.fnc_IsInternetConnected = True Then
            Is_Connected_Yes = True
        Else
            ' Repeats only while the user answers Yes; each retry waits one second before probing
            ' again.
            Do Until Is_Connected_Yes = True
                ' ** 接続を再試行するかどうか確認。
                If MessageBox.Show("インターネットに接続されていないか、あるいは" & vbCr & _
                    "サーバーとの接続に時間がかかっている可能性があります。" & vbCr & _
                    "再試行しますか？", "DalreZa", _
                    MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                    ' ** 接続を再試行する。
                    Thread.Sleep(1000)
                    If Me.fnc_IsInternetConnected = True Then
                        Is_Connected_Yes = True
                    End If
                Else
                    Is_Connected_Yes = False
                    Exit Do
                End If
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Shared, so it needs no form instance; a HEAD request fetches headers only, and any
    ''' exception, including the WebException GetResponse raises for an error status, yields False.
    ''' </summary>
    Public Shared Function fnc_IsInternetConnected() As Boolean
        ' インターネット(HP)に接続されているかを確認する。
        Dim strURL As String = "http://vendor.example"
        Dim myReq As HttpWebRequest = Nothing
        Dim myRes As HttpWebResponse = Nothing

        Try
            myReq = WebRequest.Create(strURL)
            myReq.Method = "HEAD"
            myRes = myReq.GetResponse()

            Return True
        Catch
            Return False
        Finally
            ' The response is closed in Finally so its connection is released on both return
            ' paths.
            If Not myRes Is Nothing Then myRes.Close()
        End Try
    End Function

    '配色
    Private Sub btn_History_MouseEnter(sender As Object, e As EventArgs) Handles btn_History.MouseEnter
        ' Hover colors: Yellow on enter, and each MouseLeave restores the button's normal color.
        btn_History.BackColor = Color.Yellow
    End Sub

    Private Sub btn_History_MouseLeave(sender As Object, e As EventArgs) Handles btn_History.MouseLeave
        btn_History.BackColor = Color.LightGreen
    End Sub

    Private Sub btn_Execute_Update_MouseEnter(sender As Object, e As EventArgs) Handles btn_Execute_Update.MouseEnter
        btn_Execute_Update.BackColor = Color.Yellow
    End Sub

    Private Sub btn_Execute_Update_MouseLeave(sender As Object, e As EventArgs) Handles btn_Execute_Update.MouseLeave
        ' YellowGreen matches the color the load handler gives this button when an update is
        ' available.
        btn_Execute_Update.BackColor = Color.YellowGreen
    End Sub

    Private Sub btn_Close_MouseEnter(sender As Object, e As EventArgs) Handles btn_Close.MouseEnter
        btn_Close.BackColor = Color.Yellow
    End Sub

    Private Sub btn_Close_MouseLeave(sender As Object, e As EventArgs) Handles btn_Close.MouseLeave
        btn_Close.BackColor = Color.YellowGreen
    End Sub
End Class
