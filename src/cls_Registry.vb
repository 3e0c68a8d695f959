Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Reflection

''' <summary>
''' Writes to the current user's registry: an autorun entry under the Run key and license values
''' under the subkey held in reg_OpenSubKey. The shared regkey field is opened and closed inside
''' each method. prc_GetSet_License_Status creates the subkey and stamps First_Run and a "Trial"
''' status on first use, then sets frm_Main.Is_License_Hold only when the status reads "Genuine";
''' prc_Regist_License opens that subkey without creating it, so it relies on the former having run.
''' </summary>
Public Class cls_Registry

    Inherits frm_Main

    Public regkey As RegistryKey
    Public reg_OpenSubKey As String

    Public Sub New()
        reg_OpenSubKey = "Software\Microsoft\ObneLin"
    End Sub

    Public Sub prc_DalreZa_AutoRun_Registry()

        Dim strSubKey As String =
             "Software\Microsoft\Windows\CurrentVersion\Run"
        regkey = Registry.CurrentUser.OpenSubKey(strSubKey, True)


        ' The value name is the product name, so a later call overwrites the same entry instead of
        ' adding another.
        regkey.SetValue(Application.ProductName, Application.ExecutablePath)

        regkey.Close()

    End Sub

    Public Sub prc_GetSet_License_Status()   'ライセンス状態を取得、設定する

        regkey = Registry.CurrentUser.OpenSubKey(reg_OpenSubKey, True)
        If regkey Is Nothing Then
            regkey = Registry.CurrentUser.CreateSubKey(reg_OpenSubKey)
        End If

        ' First_Run is the marker: once it exists, later runs leave both values unchanged.
        If regkey.GetValue("First_Run") Is Nothing Then     '（１度も実行されていないとき）
            'First_Run（初回実行日時）が設定されていないとき
            regkey.SetValue("First_Run", Date.Now.ToString("yyyy/MM/dd HH:mm:ss"))

            'License_Status が設定されていないとき、トライアルであることを確認
            regkey.SetValue("License_Status", "Trial")
        End If

        If regkey.GetValue("License_Status").ToString = "Genuine" Then
            frm_Main.Is_License_Hold = True
        Else
            frm_Main.Is_License_Hold = False
        End If

        regkey.Close()
    End Sub

    Public Sub prc_Regist_License()

        regkey = Registry.CurrentUser.OpenSubKey(reg_OpenSubKey, True)

        regkey.SetValue("License_Status", "Genuine")

        regkey.Close()
    End Sub


End Class
