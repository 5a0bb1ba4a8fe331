Imports System.Text
Imports System.Security.Cryptography

Public Class Register
  Private des As New TripleDESCryptoServiceProvider
  Private hashmd5 As New MD5CryptoServiceProvider
  Private myKey As Int32 = 1979
  Private encrypt As ICryptoTransform
  Private License As New License

  Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The key is the 16-byte MD5 hash of the number's UTF-16 text, which TripleDES accepts as a
    ' key.
    des.Key = hashmd5.ComputeHash((New UnicodeEncoding).GetBytes(CStr(myKey)))
    des.Mode = CipherMode.ECB
    encrypt = des.CreateEncryptor
    TxtLicense.Text = My.Settings.VersionPremiumLicense
    txtFullname.Text = My.Settings.CustomerFullname
    txtEmail.Text = My.Settings.CustomerEmail

    lblComputerId.Text = License.GetUniqueId
    TxtLicense.Text = My.Settings.CustomerLicense
    lblLicense.Text = My.Settings.CustomerLicense
  End Sub

  Private Sub bnGetLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnGetLicense.Click
    Dim Url As String = "IExplore.exe"
    System.Diagnostics.Process.Start(Url, "http://www.elravex.example/dalritec/buy/?e=" & System.Web.HttpUtility.UrlEncode(txtEmail.Text) & "&v=" & My.Settings.Version & "&vp=" & CStr(My.Settings.VersionPremium))
  End Sub

  Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

    If TxtLicense.Text = "" Then
      Exit Sub
    End If
    Dim enc As Encoding = Encoding.ASCII
    ' The expected license comes from the saved name, email, machine id and premium flag, joined
    ' with "#".
    Dim encPassword As Byte() = enc.GetBytes(My.Settings.CustomerFullname & "#" & My.Settings.CustomerEmail & "#" & License.GetUniqueId & "#" & CStr(My.Settings.VersionPremium))
    Dim b64encPassword As String = Convert.ToBase64String(encrypt.TransformFinalBlock(encPassword, 0, encPassword.Length))

    If TxtLicense.Text <> b64encPassword Then
      Exit Sub
    End If
    Dim intReturn As Integer = 1
    Try
      Dim web As New System.Net.WebClient
      Dim url As String = "http://www.elravex.example/licensing/dalritec/?a=vl&l=" & System.Web.HttpUtility.UrlEncode(TxtLicense.Text) & "&cuid=" & License.GetUniqueId & "&p=dalritec&va=" & CStr(My.Settings.VersionPremium) & "&vn=" & My.Settings.Version & "&cn=" & System.Web.HttpUtility.UrlEncode(txtFullname.Text) & "&ce=" & System.Web.HttpUtility.UrlEncode(txtEmail.Text)

      ' If the request fails or the reply is not a number, the error is swallowed and intReturn
      ' stays 1, so only a reply of 0 skips saving.
      intReturn = web.DownloadString(url)
    Catch ex As Exception
    End Try
    If intReturn = 0 Then
      Me.Close()
      Exit Sub
    End If
    My.Settings.CustomerFullname = txtFullname.Text
    My.Settings.CustomerEmail = txtEmail.Text
    My.Settings.CustomerLicense = TxtLicense.Text
    My.Settings.Save()
    MainWindow.MnuRegister.Enabled = False
    Me.Close()
  End Sub
End Class
