''' <summary>
''' On load, shows frm_Main.App_Fee with thousands separators in the label, e.g. 12000 becomes
''' "12,000 円（ＰＣ１台あたり）".
''' </summary>
Public Class frm_BankInfo

    Private Sub frm_BankInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'ライセンス料金の表示
        lbl_License_Fee.Text = Format(frm_Main.App_Fee, "#,0") & " 円（ＰＣ１台あたり）"
    End Sub
End Class
