''' <summary>
''' Hosts a WebBrowser between a top bar with the address and a bottom bar with back, zoom and close
''' controls.
''' </summary>
Public Class frm_WebBrowser
    ''' <summary>
    ''' Form_Load Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm_WebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.ScriptErrorsSuppressed = False ' WebBrowser コントロールで JavaScript エラーダイアログボックスを表示する
        lbl_Please_Wait.Visible = True ' 「お待ちください・・・」ラベルの表示を有効にする
        ' 閉じるボタンの位置を調整
        btn_Close.Location = New Point(Me.Width - 150, 5)
    End Sub
    ''' <summary>
    ''' WebBrowser1 DocumentCompleted Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' This event also fires for each frame, and hiding an already hidden label does nothing.
        lbl_Please_Wait.Visible = False
    End Sub
    ''' <summary>
    ''' btn_Browser_GoBack Click Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Browser_GoBack_Click(sender As Object, e As EventArgs) Handles btn_Browser_GoBack.Click
        ' 前のページに戻れるのは、起動後に２ページ以上遷移させてから
        If WebBrowser1.CanGoBack() Then
            WebBrowser1.GoBack() ' History を戻る
        Else
            MessageBox.Show("前のページはありません", "DalreZa")
        End If
    End Sub
    ''' <summary>
    ''' btn_Close Click Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        ' 閉じるボタンを押されたら
        Me.Close()
    End Sub
    ''' <summary>
    ''' TrackBar_Browser ValueChanged Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TrackBar_Browser_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Browser.ValueChanged
        Dim webBrowser As Object, zoom
        ' ActiveX オブジェクトの取得
        Try
            webBrowser = Me.WebBrowser1.ActiveXInstance
        Catch ex As NotSupportedException
            ' Mono has no ActiveX, which is the same as no instance yet.
        End Try
        ' ズーム率の取得(ネイティブコードなのでIntegerの代わりにObject型に格納)
        zoom = Me.TrackBar_Browser.Value
        ' ActiveXInstance stays Nothing until the control's native handle exists, so a slider
        ' change before then is dropped and not applied later.
        If webBrowser Is Nothing Then
            ' WebBrowserコントロール用のZoomプロパティは存在しない

        Else
            ' COMオブジェクトのメソッドをリフレクションを利用して呼び出す
            Dim comAsm As System.Reflection.Assembly
            Dim comType As System.Type
            ' param(3) gives four slots, 0 to 3, one for each ExecWB argument.
            Dim param(3) As Object
            ' COMオブジェクトの定義があるFrameworkのアセンブリを読み込む
            comAsm = System.Reflection.Assembly.GetAssembly(GetType(System.Windows.Forms.Form))
            ' The interface is internal to the Windows Forms assembly, so it is looked up by name;
            ' "+" is the reflection separator for a nested type.
            comType = comAsm.GetType("System.Windows.Forms.UnsafeNativeMethods+IWebBrowser2")
            ' 呼び出すメソッドと固有引数をセット
            param(0) = 63 ' OLECMDID_OPTICAL_ZOOM
            param(1) = 0 ' OLECMDEXECOPT_DODEFAULT
            ' The slider value is a percentage from 50 to 150; 120 asks for 120 percent.
            param(2) = zoom
            ' This command returns nothing the code needs, so no output argument is passed.
            param(3) = IntPtr.Zero
            ' メソッドの呼び出し
            comType.GetMethod("ExecWB").Invoke(webBrowser, _
                                                Reflection.BindingFlags.InvokeMethod, Nothing, _
                                                param, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' btn_Browser_GoBack_MouseEnter Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Browser_GoBack_MouseEnter(sender As Object, e As EventArgs) Handles btn_Browser_GoBack.MouseEnter
        btn_Browser_GoBack.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' btn_Browser_GoBack_MouseLeave Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Browser_GoBack_MouseLeave(sender As Object, e As EventArgs) Handles btn_Browser_GoBack.MouseLeave
        ' Gainsboro must match the designer's BackColor so that leaving restores the original
        ' look.
        btn_Browser_GoBack.BackColor = Color.Gainsboro
    End Sub
    ''' <summary>
    ''' btn_Close_MouseEnter Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Close_MouseEnter(sender As Object, e As EventArgs) Handles btn_Close.MouseEnter
        btn_Close.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' btn_Close_MouseLeave Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn_Close_MouseLeave(sender As Object, e As EventArgs) Handles btn_Close.MouseLeave
        btn_Close.BackColor = Color.Gainsboro
    End Sub
    ''' <summary>
    ''' Form_SizeChanged Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm_WebBrowser_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' 閉じるボタンの位置を調整
        btn_Close.Location = New Point(Me.Width - 150, 5)
    End Sub
End Class
