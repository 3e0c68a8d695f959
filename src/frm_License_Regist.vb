''' <summary>
''' Checks a license key typed into three four-character boxes against a key built from the user's
''' mail address, name, birth month and birth day. When the register button is pressed, the user
''' fields are first checked through frm_License_Order.prc_Check_UserInfo. If they pass,
''' prc_Create_converted_LicenseKey rebuilds the 12-character expected key into
''' converted_LicenseKey, and the joined boxes are compared with it. A match sets the public
''' Regist_is_License_OK flag and closes the form, so the caller reads that flag afterwards.
''' Key-press and text-changed handlers limit what can be typed, uppercase the key boxes and move
''' focus on after four characters.
''' </summary>
Public Class frm_License_Regist
    Public Regist_RC As Integer
    ''' <summary>
    ''' Chooses the mail-address offset in prc_Create_converted_LicenseKey; a name missing from its
    ''' Select Case leaves converted_LicenseKey unchanged.
    ''' </summary>
    Public Regist_AppName As String = "DalreZa"
    ''' <summary>
    ''' Set True only on a key match and False on a mismatch; it is meant to be read by the caller
    ''' after the form closes.
    ''' </summary>
    Public Regist_is_License_OK As Boolean    'ライセンス認証完了のフラグ
    'コントロールのエラーステータスチェック
    Private Regist_is_Error_Exist As Boolean
    ''' <summary>
    ''' Holds the 12-character expected key, rebuilt on every register attempt that passes the
    ''' user-info check.
    ''' </summary>
    Private converted_LicenseKey As String = ""

    ''' <summary>
    ''' Slots 0–3 take mail characters that are already substituted once, 4–7 take hex digits of the
    ''' name and 8–10 take month letters; slot 11 stays unused because the day goes straight into
    ''' aryConvertedString(11).
    ''' </summary>
    Private arySourceString(11) As String    '変換前の文字（月は英字の表示）
    Private aryConvertedString(11) As String '変換後の文字データ（月はアルファベットに変換済み）
    Private ConvTbl_MonthName() As String = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DES"}
    ''' <summary>
    ''' Column 0 is the input character and column 1 its replacement. fnc_Conv_AlphaNumeric returns
    ''' the first row whose column 0 matches, and the day is used directly as a row index, so day 5
    ''' gives row 4, "T".
    ''' </summary>
    Private ConvTbl_AlphaNumeric(,) As String = _
    {{"A", "S"}, {"B", "A"}, {"C", "Q"}, {"D", "K"}, {"E", "T"}, _
     {"F", "8"}, {"G", "5"}, {"H", "B"}, {"I", "V"}, {"J", "Y"}, _
     {"K", "P"}, {"L", "2"}, {"M", "U"}, {"N", "N"}, {"O", "4"}, _
     {"P", "3"}, {"Q", "X"}, {"R", "7"}, {"S", "W"}, {"T", "Z"}, _
     {"U", "6"}, {"V", "S"}, {"W", "C"}, {"X", "H"}, {"Y", "9"}, _
     {"Z", "M"}, {"0", "E"}, {"1", "G"}, {"2", "H"}, {"3", "D"}, _
     {"4", "J"}, {"5", "Q"}, {"6", "M"}, {"7", "X"}, {"8", "R"}, _
     {"9", "F"}}
    ''' <summary>
    ''' フォームの初期設定
    ''' </summary>
    Private Sub frm_Regist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Regist_AppName & " ライセンス登録"

        ' The closed lock stays shown until a key matches.
        pct_Key.BackgroundImage = My.Resources.Lock_Close
        pct_Key.BackgroundImageLayout = ImageLayout.Zoom

        lbl_LicenseKey.Visible = False
    End Sub
    ''' <summary>
    ''' ユーザー情報の入力内容のエラーチェックを行います。
    ''' その後、ライセンスの登録認証完了としてフォームを閉じます。
    ''' もし、各種エラーがある場合は、エラーメッセージを表示します。
    ''' （エラーチェックは、ユーザー登録で入力した内容が無記入にならないか
    ''' という単純なロジックです。エラーチェックは、わざとしていません。）
    ''' </summary>
    Private Sub btn_Regist_Click(sender As Object, e As EventArgs) Handles btn_Regist.Click
        ' エラーステータスの初期化
        Regist_is_Error_Exist = False

        ' ユーザー登録項目チェック（更新項目のみ）
        Regist_is_Error_Exist = frm_License_Order.prc_Check_UserInfo(txt_UserName.Text, txt_UserMailAddress.Text, cmb_UserBirthMM.Text, cmb_UserBirthDD.Text)

        ' The key is only derived after the fields pass, since the derivation runs CInt on the
        ' month and day and takes substrings of the name.
        If Regist_is_Error_Exist = True Then
            MessageBox.Show("ユーザー情報にエラーがあります。" & ControlChars.Cr &
                            "正しい内容を入力してください。", Regist_AppName)
        Else
            Call prc_Create_converted_LicenseKey()
            ' This is an ordinal, case-sensitive comparison; the TextChanged handlers keep the
            ' boxes uppercase so typed lowercase still matches.
            If txt_Key_1.Text & txt_Key_2.Text & txt_Key_3.Text = converted_LicenseKey Then
                ' 登録とライセンスキーが一致した場合
                Regist_is_License_OK = True
                pct_Key.BackgroundImage = My.Resources.Lock_Open
                MessageBox.Show("ライセンス情報が正しく入力されました", Regist_AppName)
                Me.Close()
            Else
                ' 登録とライセンスキーがあってない場合
                Regist_is_Error_Exist = True
                Regist_is_License_OK = False
                pct_Key.BackgroundImage = My.Resources.Lock_Close
                MessageBox.Show("入力されたライセンスキーが間違っています。" &
                                ControlChars.Cr &
                                "ユーザー情報、ライセンスキーを見直してください。", Regist_AppName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' アプリケーション用のライセンスキーを発行するメソッドです。
    ''' 
    ''' アプリケーション毎に、発行用のキーワードを定義してライセンスキーの発行を行います。
    ''' </summary>
    Private Sub prc_Create_converted_LicenseKey()
        Dim i_Conv As Integer
        Dim tmp_Alpha As String
        Dim i_Date As Integer = 0
        Dim tmp_Kanji As String
        Dim tmp_Month As String

        ' Apps that share an offset produce the same key for the same user data.
        Select Case Regist_AppName
            Case "CanChart Pro"
                i_Conv = 0
            Case "DCP2 (DigiCamPartner2)"
                i_Conv = 1
            Case "DalreZa"
                i_Conv = 2
            Case "GUI_VBoxManage"
                i_Conv = 3
            Case "MultiWatch"
                i_Conv = 0
            Case "DontSleep"
                i_Conv = 1
            Case "ConvText"
                i_Conv = 2
            Case Else
                Exit Sub
        End Select

        i_Date = 0
        ' For "taro01@mail" with offset 2, the loop skips to index 2 and takes r, o, 0, 1, giving
        ' "7", "4", "E", "G"; non-alphanumerics are skipped, and the loop stops after four.
        For i_Conv1 As Integer = i_Conv To txt_UserMailAddress.Text.Length - 1
            If (i_Date = 4) Then Exit For
            tmp_Alpha = txt_UserMailAddress.Text.Substring(i_Conv1, 1).ToUpper
            If (tmp_Alpha >= "A" AndAlso tmp_Alpha <= "Z") OrElse (tmp_Alpha >= "0" AndAlso tmp_Alpha <= "9") Then
                arySourceString(i_Date) = fnc_Conv_AlphaNumeric(tmp_Alpha)
                i_Date += 1
            End If

        Next

        ' ユーザー名（漢字）を16進に変換する
        tmp_Kanji = fnc_Conv_Hex(txt_UserName.Text)
        ' Needs at least four hex digits, so the name's first character must have a code of &H1000
        ' or above; "山" gives "5C71".
        For i_Conv1 As Integer = 0 To 3
            arySourceString(i_Date) = tmp_Kanji.Substring(i_Conv1, 1)
            i_Date += 1
        Next
        ' 誕生日を英字の月に変換する
        tmp_Month = ConvTbl_MonthName(CInt(cmb_UserBirthMM.Text) - 1)
        For i_Conv1 As Integer = 0 To 2
            arySourceString(i_Date) = tmp_Month.Substring(i_Conv1, 1)
            i_Date += 1
        Next

        ' A second substitution pass, so the mail characters are substituted twice: 7,4,E,G become
        ' X,J,T,5, "5C71" becomes Q,Q,X,G and "MAR" becomes U,S,7.
        For i_Conv1 As Integer = 0 To 10
            aryConvertedString(i_Conv1) = fnc_Conv_AlphaNumeric(arySourceString(i_Conv1))
        Next
        ' Day 5 gives "T", so the full example key is "XJT5QQXGUS7T".
        aryConvertedString(11) = ConvTbl_AlphaNumeric(CInt(cmb_UserBirthDD.Text) - 1, 1)

        converted_LicenseKey = ""
        For i_Conv1 As Integer = 0 To 11
            converted_LicenseKey &= aryConvertedString(i_Conv1)
        Next
        Return

    End Sub
    Private Function fnc_Conv_AlphaNumeric(ByVal Input_AlphaNumeric As String) As String
        ' Returns "?" when nothing matches, which is why the key boxes accept "?".
        For i_Conv As Integer = 0 To ConvTbl_AlphaNumeric.GetUpperBound(0) - 1
            If Input_AlphaNumeric.ToUpper = ConvTbl_AlphaNumeric(i_Conv, 0) Then
                Return ConvTbl_AlphaNumeric(i_Conv, 1)
            End If
        Next
        ' 見つからなかった場合、?を返す
        Return "?"
    End Function

    ''' <summary>
    ''' 漢字を16進数に変換します。
    ''' 1文字目のみを16進数に変換し、返します。
    ''' 一旦、10進数に返還して、16進数に変換する
    ''' </summary>
    Private Function fnc_Conv_Hex(ByVal Input_Kanji As String) As String
        Dim char_Kanji As String
        Dim conv_hex As String

        ' Removes half-width and then full-width spaces so that a leading space is not taken as
        ' the name's first character.
        char_Kanji = Input_Kanji.Replace(" ", "")
        char_Kanji = char_Kanji.Replace("　", "")

        conv_hex = ""
        '1文字目のコードを10進数にして、16進数に変換
        conv_hex &= Hex(AscW(char_Kanji.Substring(0, 1)).ToString)
        '16進数の先頭の"&H"を取り除く
        Return Replace(conv_hex, "&H", "", 1, -1, CompareMethod.Binary)

    End Function
    ''' <summary>
    ''' 漢字を10進数に変換します。
    ''' 1文字目のみを10進数に変換し、返します。
    ''' </summary>
    Private Function fnc_Conv_Integer(ByVal Input_Kanji As String) As String
        Dim char_Kanji As String
        Dim conv_Int As String

        char_Kanji = Input_Kanji.Replace(" ", "")
        char_Kanji = char_Kanji.Replace("　", "")

        conv_Int = ""
        '1文字目のコードを10進数に
        conv_Int &= AscW(char_Kanji.Substring(0, 1)).ToString
        Return conv_Int

    End Function
    ''' <summary>
    ''' 誕生日の月が選ばれたときに、その月に応じて以降の日数をコンボボックスに設定
    ''' する。
    ''' </summary>
    Private Sub cmb_UserBirthMM_TextChanged(sender As Object, e As EventArgs) Handles cmb_UserBirthMM.TextChanged
        '文字列が入力されていなければ、処理を終了する。
        If cmb_UserBirthMM.Text.Length = 0 Then Exit Sub

        ' Clearing first stops the day list from growing every time the month changes.
        cmb_UserBirthDD.Items.Clear()

        '日付の入力補助の設定
        Select Case CInt(cmb_UserBirthMM.Text)
            Case 2
                For i As Integer = 1 To 29
                    cmb_UserBirthDD.Items.Add(i.ToString)
                Next
            Case 4, 6, 9, 11
                For i As Integer = 1 To 30
                    cmb_UserBirthDD.Items.Add(i.ToString)
                Next
            Case Else
                For i As Integer = 1 To 31
                    cmb_UserBirthDD.Items.Add(i.ToString)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' 誕生日のコンボボックスで、数字入力のみに制限
    ''' </summary>
    Private Sub cmb_Numeric_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_UserBirthDD.KeyPress, cmb_UserBirthMM.KeyPress
        ' Backspace is let through so that typed digits can still be deleted.
        If (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) OrElse (e.KeyChar = ChrW(Keys.Back)) Then
            '値を返す
            e.Handled = False
        Else
            '値を返さない
            e.Handled = True
        End If
    End Sub
    Private Sub txt_User_Mail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_UserMailAddress.KeyPress
        ' Spaces are blocked because only alphanumeric mail characters feed the key.
        If e.KeyChar = " "c Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' ライセンスキー入力エリアで英数字のみ入力可
    ''' </summary>
    Private Sub cmb_LicenseKey_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Key_1.KeyPress, txt_Key_2.KeyPress, txt_Key_3.KeyPress
        ' Both letter cases are allowed here because TextChanged uppercases them afterwards.
        If (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) OrElse
            (e.KeyChar >= "a"c AndAlso e.KeyChar <= "z"c) OrElse
            (e.KeyChar >= "A"c AndAlso e.KeyChar <= "Z"c) OrElse
            CStr(e.KeyChar) = "?" OrElse
            e.KeyChar = ChrW(Keys.Back) Then
            '値を返す
            e.Handled = False
        Else
            '値を返さない
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' ライセンスキーのエリア１の値が変更されたときの処理
    ''' </summary>
    Private Sub txt_Key_1_TextChanged(sender As Object, e As EventArgs) Handles txt_Key_1.TextChanged
        '小文字は大文字に変換
        txt_Key_1.Text = txt_Key_1.Text.ToUpper
        '文字列の末尾にカーソル移動
        txt_Key_1.Select(txt_Key_1.Text.Length, 0)
        ' Assigning Text puts the caret back at the start, so the Select above moves it to the
        ' end; a fourth character moves focus on to the next box.
        If txt_Key_1.Text.Length = 4 Then
            'フォーカスをエリア２へ移動
            txt_Key_2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' ライセンスキーのエリア２の値が変更されたときの処理
    ''' </summary>
    Private Sub txt_Key_2_TextChanged(sender As Object, e As EventArgs) Handles txt_Key_2.TextChanged
        '小文字は大文字に変換
        txt_Key_2.Text = txt_Key_2.Text.ToUpper
        '文字列の末尾にカーソル移動
        txt_Key_2.Select(txt_Key_2.Text.Length, 0)
        ' The same pattern passes focus from box 2 to box 3.
        If txt_Key_2.Text.Length = 4 Then
            'フォーカスをエリア３へ移動
            txt_Key_3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' ライセンスキーのエリア３の値が変更されたときの処理
    ''' </summary>
    Private Sub txt_Key_3_TextChanged(sender As Object, e As EventArgs) Handles txt_Key_3.TextChanged
        '小文字は大文字に変換
        txt_Key_3.Text = txt_Key_3.Text.ToUpper
        '文字列の末尾にカーソル移動
        txt_Key_3.Select(txt_Key_3.Text.Length, 0)
        ' After the last four characters, focus goes to the register button so Enter can submit.
        If txt_Key_3.Text.Length = 4 Then
            'フォーカスを登録ボタンへ移動
            btn_Regist.Focus()
        End If
    End Sub
End Class
