Imports DalreZa.My

<Collection("UI")>
Public Class HelpTests

    <Fact>
    Public Sub Manual_opens_with_its_bars_and_its_buttons_do_not_throw()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   main.Menu_Help_Manual.PerformClick()
                   Ui.Pump(300)
                   Dim browser = MyProject.Forms.frm_WebBrowser
                   Assert.True(browser.Visible)
                   browser.btn_Browser_GoBack.PerformClick()
                   ' The expected text says there is no previous page; the manual has only just
                   ' opened, so going back has nowhere to go.
                   Assert.Contains("前のページはありません", Ui.Messages)
                   ' Nothing checks the effect of moving the track bar to its Maximum; it only has
                   ' to raise no exception.
                   browser.TrackBar_Browser.Value = browser.TrackBar_Browser.Maximum
                   browser.btn_Close.PerformClick()
                   Assert.False(browser.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Inquiry_refuses_an_empty_message_and_mails_subject_text_name_and_version()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   Dim result As Integer = -1
                   Dim started As Boolean = False
                   Ui.OnDialog = Sub(f)
                                     Dim mail = TryCast(f, DalreZa.frm_SendMail)
                                     ' The started flag lets the callback act on the first visible
                                     ' send-mail form only, so the clicks below are queued once
                                     ' and any later call returns at once.
                                     If mail Is Nothing OrElse Not mail.Visible OrElse started Then Return
                                     started = True
                                     ' BeginInvoke queues the edits and clicks on the form's
                                     ' thread instead of running them inside the callback.
                                     mail.BeginInvoke(New Action(Sub()
                                                                     mail.txt_Subject.Text = "質問"
                                                                     ' This first click has a subject but an empty
                                                                     ' message, which the prompt asserted below expects
                                                                     ' to be refused.
                                                                     mail.btn_Send.PerformClick()
                                                                     mail.txt_Message.Text = "タスクが起動しません"
                                                                     mail.btn_Send.PerformClick()
                                                                 End Sub))
                                 End Sub
                   main.Menu_Help_SendMail.PerformClick()
                   Assert.Contains("お問い合わせの内容を入力してください。", Ui.Messages)
                   Assert.Equal(1, MyProject.Forms.frm_SendMail.ReturnCode)
                   Dim sent = Ui.OpenedLink("mailto:support@")
                   ' The link puts a [DalreZa] prefix on the subject and starts its body with the
                   ' typed message.
                   Assert.StartsWith("mailto:support@vendor.example?subject=[DalreZa] 質問&body=タスクが起動しません", sent)
                   Assert.Contains("DalreZa Ver. 1.0.0.1215", sent)
               End Sub)
    End Sub

End Class
