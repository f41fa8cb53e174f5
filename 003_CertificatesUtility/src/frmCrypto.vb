Imports System.IO
Imports System.Security.Cryptography
Imports System.Threading
Imports System.DirectoryServices.AccountManagement

Public Class frmCrypto

    ''' <summary>
    ''' Encrypts by writing the text through a StreamWriter into a CryptoStream that feeds a
    ''' MemoryStream, using a 32-byte key and a 16-byte IV with RijndaelManaged's default CBC mode
    ''' and PKCS7 padding. Closing the writer in Finally flushes the final padded block into ms, so
    ''' the Base64 conversion must come after the Finally block. MemoryStream.ToArray still works
    ''' after Close. Decrypt needs the same key and IV bytes to reverse the result.
    ''' </summary>
    Private Shared Function Encrypt(ByVal data As String) As String
        Dim _key() As Byte = New Byte(31) {} ' placeholder key

        Dim _iv() As Byte = New Byte(15) {} ' placeholder IV

        ' These are declared outside Try so that Finally can close whichever objects were actually
        ' created before a failure.
        Dim rm As RijndaelManaged = Nothing
        Dim ms As MemoryStream = Nothing
        Dim cs As CryptoStream = Nothing
        Dim sw As StreamWriter = Nothing

        Try
            rm = New RijndaelManaged()
            rm.Key = _key
            rm.IV = _iv
            Dim Encryptor As ICryptoTransform = rm.CreateEncryptor()
            ms = New MemoryStream()
            cs = New CryptoStream(ms, _
                                  Encryptor, _
                                  CryptoStreamMode.Write)
            sw = New StreamWriter(cs)
            sw.Write(data)
        Finally
            ' The writer is closed first so that buffered text, and then the final cipher block,
            ' reach ms before the inner streams close.
            If Not (sw Is Nothing) Then
                sw.Close()
            End If

            If Not (cs Is Nothing) Then
                cs.Close()
            End If

            If Not (ms Is Nothing) Then
                ms.Close()
            End If

            If Not (rm Is Nothing) Then
                rm.Clear()
            End If

            ' The local key and IV copies are zeroed after use, and rm.Clear releases the
            ' algorithm's own key material.
            If Not (_key Is Nothing) Then
                Array.Clear(_key, 0, _key.Length)
            End If

            If Not (_iv Is Nothing) Then
                Array.Clear(_iv, 0, _iv.Length)
            End If
        End Try
        Return Convert.ToBase64String(ms.ToArray())
    End Function

    ''' <summary>
    ''' Decrypt reverses Encrypt by Base64-decoding the input and reading it back through a
    ''' CryptoStream in Read mode. Invalid Base64 throws FormatException at the MemoryStream line. A
    ''' wrong key or corrupted ciphertext usually fails the padding check with
    ''' CryptographicException. btnDecrypt_Click catches both of these.
    ''' </summary>
    Private Function Decrypt(ByVal data As String) As String
        Dim _key() As Byte = New Byte(31) {} ' placeholder key

        Dim _iv() As Byte = New Byte(15) {} ' placeholder IV

        Dim ms As MemoryStream = Nothing
        Dim cs As CryptoStream = Nothing
        Dim sr As StreamReader = Nothing

        Dim rm As RijndaelManaged = Nothing
        Dim data_decrypted As String = Nothing
        Try
            rm = New RijndaelManaged()
            rm.Key = _key
            rm.IV = _iv
            Dim Decryptor As ICryptoTransform = rm.CreateDecryptor()
            ms = New MemoryStream(Convert.FromBase64String(data))
            cs = New CryptoStream(ms, _
                                   Decryptor, _
                                   CryptoStreamMode.Read)
            sr = New StreamReader(cs)
            data_decrypted = sr.ReadToEnd()
        Finally
            If Not (sr Is Nothing) Then
                sr.Close()
            End If

            If Not (cs Is Nothing) Then
                cs.Close()
            End If

            If Not (ms Is Nothing) Then
                ms.Close()
            End If

            If Not (rm Is Nothing) Then
                rm.Clear()
            End If

            If Not (_key Is Nothing) Then
                Array.Clear(_key, 0, _key.Length)
            End If

            If Not (_iv Is Nothing) Then
                Array.Clear(_iv, 0, _iv.Length)
            End If
        End Try
        Return data_decrypted
    End Function


    ''' <summary>
    ''' Blank or whitespace-only input is ignored, but the untrimmed text is what gets encrypted.
    ''' The output box is cleared and repainted, then the UI thread sleeps half a second, so the
    ''' user sees it empty before the new value appears.
    ''' </summary>
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        If txtToEncrypt.Text.Trim = String.Empty Then
            Exit Sub
        End If

        txtToDecrypt.Clear()
        txtToDecrypt.Refresh()
        Thread.Sleep(500)
        txtToDecrypt.Text = Encrypt(txtToEncrypt.Text)
    End Sub

    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        If txtToDecrypt.Text.Trim = String.Empty Then
            Exit Sub
        End If

        txtToEncrypt.Clear()
        txtToEncrypt.Refresh()
        Thread.Sleep(500)
        ' Only format and cryptographic errors become a message; any other exception propagates.
        Try
            txtToEncrypt.Text = Decrypt(txtToDecrypt.Text)
        Catch ex As FormatException
            MessageBox.Show("The text is not a valid encrypted value.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As CryptographicException
            MessageBox.Show("The text is not a valid encrypted value.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds to the local machine through the WinNT provider and looks up a child object of schema
    ''' class "user". Find throws COMException when no such account exists, and this converts that
    ''' into Nothing. The caller owns the returned entry and must close it.
    ''' </summary>
    Public Shared Function GetUser(ByVal UserName As String) As DirectoryServices.DirectoryEntry
        Dim AD As New DirectoryServices.DirectoryEntry("WinNT://" & Environment.MachineName)
        Dim User As DirectoryServices.DirectoryEntry
        Try
            User = AD.Children.Find(UserName, "user")
        Catch ex As Runtime.InteropServices.COMException
            AD.Close()
            Return Nothing
        End Try
        AD.Close()
        Return User
    End Function


    ''' <summary>
    ''' Only the new password is checked for blank input. An empty or unknown user name surfaces as
    ''' "User not found" through GetUser. SetPassword is invoked through reflection, so a provider
    ''' error arrives wrapped in TargetInvocationException. CommitChanges can raise COMException
    ''' directly.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtUpdatePassword.Text.Trim = String.Empty Then
            Exit Sub
        End If

        Dim User As DirectoryServices.DirectoryEntry = GetUser(txtUserName.Text)

        If IsNothing(User) Then
            MessageBox.Show("User not found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim args() As Object = New Object() {txtUpdatePassword.Text}
        Try
            User.Invoke("SetPassword", args)

            User.CommitChanges()
        Catch ex As Reflection.TargetInvocationException
            MessageBox.Show("Password could not be updated.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Runtime.InteropServices.COMException
            MessageBox.Show("Password could not be updated.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The entry is closed whether or not the update succeeded.
            User.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the typed password against the fixed local account on this machine. Using disposes
    ''' the context even though Return exits from inside the block.
    ''' </summary>
    Private Function ValidateLoginCredentials() As Boolean
        Using p As New PrincipalContext(ContextType.Machine, Environment.MachineName)
            Return p.ValidateCredentials("svc_app_account", txtVerifyPassword.Text)
        End Using
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txtVerifyPassword.Text.Trim = String.Empty Then
            Exit Sub
        End If

        ' The Boolean result is concatenated as "True" or "False".
        MessageBox.Show("Password is valid:  " & ValidateLoginCredentials())
    End Sub
End Class
