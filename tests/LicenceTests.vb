Imports DalreZa.My
Imports Microsoft.Win32

''' <summary>
''' Drives the licence order and key registration windows through their controls and checks the
''' messages and stored results they produce. The order test first calls the user-info check
''' directly, blanking one of four entries on each pass. It then fills the shown form and sends it,
''' expecting a mail link that carries those entries. The registration test goes through the options
''' menu with a helper pair: Register arms a one-shot dialog handler, and FillAndRegister runs
''' posted to the dialog's message loop. This lets a wrong key and then an empty name be tried
''' before the stored licence status is read.
''' </summary>
<Collection("UI")>
Public Class LicenceTests

    <Fact>
    Public Sub Order_check_names_each_missing_entry_and_the_order_goes_to_the_mail_program()
        Ui.Run(Sub()
                   Ui.StartMain({})
                   Dim order = MyProject.Forms.frm_License_Order
                   Dim entries = {"山田 太郎", "taro@example.org", "5", "10"}
                   Dim names = {"お名前", "メールアドレス", "誕生日（月）", "誕生日（日）"}
                   For i As Integer = 0 To 3
                       ' Clone gives each pass its own copy, so blanking index i leaves entries
                       ' whole for the next pass and for the form fill below.
                       Dim e = CType(entries.Clone(), String())
                       e(i) = ""
                       Ui.Messages.Clear()
                       ' The test expects True when one entry is missing, and Single requires
                       ' exactly one message, so only the blanked field may be named.
                       Assert.True(order.prc_Check_UserInfo(e(0), e(1), e(2), e(3)))
                       Assert.Contains("「" & names(i) & "」", Ui.Messages.Single())
                   Next
                   ' An address without @ must also be reported (True), while the complete valid
                   ' set must give False.
                   Assert.True(order.prc_Check_UserInfo("山田 太郎", "taro.example.org", "5", "10"))
                   Assert.False(order.prc_Check_UserInfo("山田 太郎", "taro@example.org", "5", "10"))

                   order.Show()
                   Assert.Contains("3,000 円", order.lbl_License_Fee.Text)
                   order.txt_UserName.Text = entries(0)
                   order.txt_UserMailAddress.Text = entries(1)
                   order.cmb_UserBirthMM.Text = entries(2)
                   order.cmb_UserBirthDD.Text = entries(3)
                   order.btn_Send.PerformClick()
                   ' Sending is expected to open a mailto link whose text carries the name, the
                   ' address, the birthday as month and day, and the program version.
                   Dim mail = Ui.OpenedLink("mailto:license@")
                   Assert.StartsWith("mailto:license@vendor.example?subject=DalreZa ライセンス注文", mail)
                   For Each expected In {"山田 太郎", "taro@example.org", "5 月 10 日", "DalreZa Ver. 1.0.0.1215"}
                       Assert.Contains(expected, mail)
                   Next
                   ' Either disposal or hiding counts as the order form having closed after
                   ' sending.
                   Assert.True(order.IsDisposed OrElse Not order.Visible)
               End Sub)
    End Sub

    ''' <summary>Opens the key registration from its menu, fills it, registers, and closes it.</summary>
    Private Shared Sub Register(main As DalreZa.frm_Main, name As String)
        ' done makes the handler act only once, even if the registration dialog is seen again on
        ' later calls.
        Dim done As Boolean = False
        Ui.OnDialog = Sub(f)
                          Dim regist = TryCast(f, DalreZa.frm_License_Regist)
                          If regist Is Nothing OrElse done OrElse Not regist.Visible Then Return
                          done = True
                          ' Posted, so that its message boxes open outside this timer tick.
                          regist.BeginInvoke(New Action(Sub() FillAndRegister(regist, name)))
                      End Sub
        main.Menu_Option_License_Regist.PerformClick()
    End Sub

    Private Shared Sub FillAndRegister(regist As DalreZa.frm_License_Regist, name As String)
        regist.txt_UserName.Text = name
        regist.txt_UserMailAddress.Text = "taro@example.org"
        regist.cmb_UserBirthMM.Text = "5"
        regist.cmb_UserBirthDD.Text = "10"
        regist.txt_Key_1.Text = "ABCD"
        regist.txt_Key_2.Text = "EFGH"
        regist.txt_Key_3.Text = "JKLM"
        regist.btn_Regist.PerformClick()
        regist.Close()
    End Sub

    <Fact>
    Public Sub Registration_refuses_a_wrong_key_and_an_empty_name_and_stays_trial()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   Register(main, "山田 太郎")
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("入力されたライセンスキーが間違っています。"))
                   Assert.False(MyProject.Forms.frm_License_Regist.Regist_is_License_OK)

                   ' Cleared so the asserts below see only the messages of the empty-name attempt.
                   Ui.Messages.Clear()
                   Register(main, "")
                   Assert.Contains("「お名前」が入力されていないか、正しくありません。", Ui.Messages)
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("ユーザー情報にエラーがあります。"))

                   ' Neither attempt may change the stored status: the registry value stays Trial
                   ' and the main window holds no licence.
                   Using key = Registry.CurrentUser.OpenSubKey("Software\Microsoft\ObneLin")
                       Assert.Equal("Trial", key.GetValue("License_Status"))
                   End Using
                   Assert.False(main.Is_License_Hold)
               End Sub)
    End Sub

End Class
