''' <summary>
''' ライセンス注文メール：料金と振込先（frm_BankInfo）を表示し、ライセンスキーの作成に使う
''' ユーザー情報を受け取って、注文をメールソフトに渡す。キーは入金確認後にメールで届く。
''' </summary>
Public Class frm_License_Order

    ''' <summary>
    ''' ユーザー情報（名前、メールアドレス、誕生月、誕生日）を確認し、誤りがあれば項目名を
    ''' 表示する。戻り値：True=エラーあり
    ''' </summary>
    Public Function prc_Check_UserInfo(prmName As String, prmMail As String, prmBirthMM As String, prmBirthDD As String) As Boolean
        ' Only the first failing item is reported, in the order name, mail, month, day. An empty
        ' string means no error was found.
        Dim errItem As String = ""

        If prmName.Trim.Length = 0 Then
            errItem = "お名前"
        ElseIf Not prmMail Like "?*@?*.?*" OrElse prmMail.Contains(" ") Then
            errItem = "メールアドレス"
        ElseIf Not IsNumeric(prmBirthMM) OrElse Val(prmBirthMM) < 1 OrElse Val(prmBirthMM) > 12 Then
            errItem = "誕生日（月）"
        ElseIf Not IsNumeric(prmBirthDD) OrElse Val(prmBirthDD) < 1 OrElse Val(prmBirthDD) > 31 Then
            errItem = "誕生日（日）"
        End If

        If errItem.Length = 0 Then Return False

        MessageBox.Show("「" & errItem & "」が入力されていないか、正しくありません。", "DalreZa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return True
    End Function

    Private Sub btn_Send_Click(sender As Object, e As EventArgs) Handles btn_Send.Click

        ' True means the error message has already been shown, so the form stays open for
        ' correction.
        If prc_Check_UserInfo(txt_UserName.Text, txt_UserMailAddress.Text, cmb_UserBirthMM.Text, cmb_UserBirthDD.Text) Then Exit Sub

        ' Format "#,0" adds thousands separators, so a fee of 3000 appears as "3,000".
        cls_Function.prc_Send_MailTo("license@vendor.example",
                                     frm_Main.App_Name & " ライセンス注文",
                                     "アプリケーション：" & frm_Main.App_Name & " Ver. " & My.Settings.App_Version & vbCrLf &
                                     "ライセンス料金：" & Format(frm_Main.App_Fee, "#,0") & " 円" & vbCrLf &
                                     "お名前：" & txt_UserName.Text & vbCrLf &
                                     "メールアドレス：" & txt_UserMailAddress.Text & vbCrLf &
                                     "誕生日：" & cmb_UserBirthMM.Text & " 月 " & cmb_UserBirthDD.Text & " 日")
        Me.Close()

    End Sub

End Class
