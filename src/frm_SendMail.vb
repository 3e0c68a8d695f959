''' <summary>
''' 問い合わせメール：件名と内容を受け取り、アプリ名とバージョンを添えてメールソフトに渡す
''' </summary>
Public Class frm_SendMail

    ''' <summary>
    ''' Stays 0 when the form closes without sending, so the caller can tell a cancel from a
    ''' hand-over after the dialog returns.
    ''' </summary>
    Public ReturnCode As Integer    '0=送信せず，1=メールソフトに渡した
    Public AppName As String
    Public AppVersion As String

    Private Sub frm_SendMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_App.Text = AppName & "  Ver. " & AppVersion
    End Sub

    Private Sub btn_Send_Click(sender As Object, e As EventArgs) Handles btn_Send.Click

        ' Whitespace-only text counts as empty, and the form stays open for the user to try again.
        If txt_Message.Text.Trim.Length = 0 Then
            MessageBox.Show("お問い合わせの内容を入力してください。", AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' For AppName "X", the subject becomes "[X] " plus the typed subject, and the body gets a
        ' "---" line with the name and version.
        cls_Function.prc_Send_MailTo("support@vendor.example",
                                     "[" & AppName & "] " & txt_Subject.Text,
                                     txt_Message.Text & vbCrLf & vbCrLf & "---" & vbCrLf & AppName & " Ver. " & AppVersion)
        ReturnCode = 1
        Me.Close()

    End Sub

End Class
