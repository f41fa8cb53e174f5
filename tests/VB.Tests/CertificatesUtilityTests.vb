Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms

' 003's frmMain run as a user runs it (as root, under Mono and Xvfb): pick the certificate type,
' Remove, start it again, then Install; after each click and at the start the machine store and the
' "installed" mark agree.
Public Class CertificatesUtilityTests

    <Theory>
    <InlineData("optCerCert", "lblCerInstalled", StoreName.Root, "PPCSICA2")>
    <InlineData("optCertPfx", "lblPfxInstalled", StoreName.My, "PPCSignedByCA2")>
    Public Sub InstallAndRemoveMoveTheCertificateAndTheMark(ByVal opt As String, ByVal mark As String, ByVal store As StoreName, ByVal subject As String)
        Dim grants = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "winhttpcertcfg.grants")
        File.Delete(grants)
        Using form As New CertificatesUtility.frmMain()
            form.Show()
            CType(Find(form, opt), RadioButton).Checked = True
            CType(Find(form, "btnRemove"), Button).PerformClick()
            Assert.False(InStore(store, subject))
            Assert.False(Find(form, mark).Visible)
        End Using
        Using form As New CertificatesUtility.frmMain()
            ' a window just started marks what the store holds
            form.Show()
            Application.DoEvents()
            Assert.False(Find(form, mark).Visible)
            CType(Find(form, opt), RadioButton).Checked = True
            CType(Find(form, "btnInstall"), Button).PerformClick()
            Assert.True(InStore(store, subject))
            Assert.True(Find(form, mark).Visible)
        End Using
        If store = StoreName.My Then
            ' the pfx install runs winhttpcertcfg.exe, which records the key grant
            For i = 1 To 100
                If File.Exists(grants) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Contains("granted pwpc_server_user access to the private key of CN=PPCSignedByCA2", File.ReadAllText(grants))
        End If
    End Sub

    Private Shared Function Find(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ' Where the POS's ClassPPC looks: the machine store, by subject name.
    Private Shared Function InStore(ByVal name As StoreName, ByVal subject As String) As Boolean
        Dim store As New X509Store(name, StoreLocation.LocalMachine)
        store.Open(OpenFlags.ReadOnly)
        Dim found = store.Certificates.Find(X509FindType.FindBySubjectName, subject, False).Count > 0
        store.Close()
        Return found
    End Function
End Class
