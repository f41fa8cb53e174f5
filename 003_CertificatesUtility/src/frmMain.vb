' Installs or removes two certificate files kept beside the application (a .cer CA certificate and
' a .pfx certificate) in the X509 store picked with the form's option buttons, and shows whether
' each is present. Each install or remove click runs Init, SetCertPaths and CheckCertStatus in
' that order, acts on the store, checks again, then updates the indicators with SetPicVisible. The
' two existence flags and the store name and location fields are shared by these steps. After a
' .pfx install, an external tool is launched to grant an account access to that certificate.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates

Public Class frmMain

#Region "Class Level Variables"

    '..Class Level Variables
    Dim _certToInstall As X509Certificate2
    ''' <summary>
    ''' Bare file names that SetCertPaths resolves against the application directory.
    ''' </summary>
    Dim _cerCertName As String = "PPCSICA2.cer"
    Dim _pfxCertName As String = "PPCSignedByCA2.pfx"
    Dim _cerCertPath As String = String.Empty
    Dim _pfxCertPath As String = String.Empty

    ''' <summary>
    ''' Only CheckCertStatus and the Activated handler write these flags; install, remove and
    ''' SetPicVisible read them.
    ''' </summary>
    Dim _rootCerExists As Boolean = False
    Dim _myPfxExists As Boolean = False

#End Region

#Region "Constants"

    '..Constants    

    Private Const ISSUER_NAME As String = "PPCSICA2"

    Private Const CA_SUBJECT_NAME As String = "CN=PPCSICA2"
    Private Const MY_SUBJECT_NAME As String = "CN=PPCSIGNEDBYCA2"

    Private Const CERT_PASSWORD As String = "CERT-PASSWORD-PLACEHOLDER"

    Private Const WIN_CERT_ARGS As String = "-g -c LOCAL_MACHINE\My -s PPCSignedByCA2 -a pwpc_server_user"
    Private Const WIN_CERT_EXE_NAME As String = "winhttpcertcfg.exe"

#End Region

#Region "Class Level ENUM Declarations"

    '..Enums
    Private _storeLocation As StoreLocation
    Private _storeName As StoreName

#End Region

#Region "Initialize"

    ''' <summary>
    ''' If neither option in a pair is checked, the field keeps its earlier value.
    ''' </summary>
    Private Sub Init()

        If Me.optCurrentUser.Checked = True Then
            _storeLocation = StoreLocation.CurrentUser
        End If

        If Me.optLocalMachine.Checked = True Then
            _storeLocation = StoreLocation.LocalMachine
        End If

        If Me.optMy.Checked = True Then
            _storeName = StoreName.My
        End If

        If Me.optRoot.Checked = True Then
            _storeName = StoreName.Root
        End If

    End Sub


#End Region

#Region "Button Events"

    '.. Button Events
    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click

        Init()
        SetCertPaths()
        CheckCertStatus()


        ' Nothing happens if the certificate is already detected or its file is missing, and no
        ' message is shown.
        If optCerCert.Checked = True Then
            If _rootCerExists = False Then
                If File.Exists(_cerCertPath) = True Then
                    InstallCert(_cerCertPath)
                End If
            End If
        ElseIf optCertPfx.Checked = True Then
            If _myPfxExists = False Then
                If File.Exists(_pfxCertPath) = True Then
                    InstallCert(_pfxCertPath)
                    ' Permission is granted only after a .pfx install, because only that file goes
                    ' into the My store that the tool's arguments name.
                    GrantPermission()
                End If
            End If
        End If

        ' The flags are refreshed after the store change so that the indicators show the result
        ' rather than the earlier state.
        CheckCertStatus()
        SetPicVisible()

    End Sub


    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Init()
        SetCertPaths()
        CheckCertStatus()

        ' Removal mirrors install: it goes ahead only when the certificate is detected and its
        ' file exists, since RemoveCert loads the file to identify what to remove.
        If optCerCert.Checked = True Then
            If _rootCerExists = True Then
                If File.Exists(_cerCertPath) = True Then
                    RemoveCert(_cerCertPath)
                End If
            End If
        ElseIf optCertPfx.Checked = True Then
            If _myPfxExists = True Then
                If File.Exists(_pfxCertPath) = True Then
                    RemoveCert(_pfxCertPath)
                End If
            End If
        End If

        CheckCertStatus()
        SetPicVisible()
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
        Exit Sub

    End Sub


    ''' <summary>
    ''' Handling both Activated and Shown sets the store fields and indicators before any button is
    ''' used.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown

        If Me.optCurrentUser.Checked = True Then
            _storeLocation = StoreLocation.CurrentUser
        End If

        If Me.optLocalMachine.Checked = True Then
            _storeLocation = StoreLocation.LocalMachine
        End If

        If Me.optMy.Checked = True Then
            _storeName = StoreName.My
        End If

        If Me.optRoot.Checked = True Then
            _storeName = StoreName.Root
        End If

        ' Flags are cleared before checking so the indicators follow the stores when the window
        ' is first shown and each time it regains focus.
        _rootCerExists = False
        _myPfxExists = False

        CheckCertStatus()
        SetPicVisible()

    End Sub


    ''' <summary>
    ''' Each picture and label pair simply follows its flag, so this must run after CheckCertStatus.
    ''' </summary>
    Private Sub SetPicVisible()

        If _rootCerExists = True Then
            picCerExists.Visible = True
            lblCerInstalled.Visible = True
        Else
            picCerExists.Visible = False
            lblCerInstalled.Visible = False
        End If

        If _myPfxExists = True Then
            picPfxExists.Visible = True
            lblPfxInstalled.Visible = True
        Else
            picPfxExists.Visible = False
            lblPfxInstalled.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Ties the store choice to the file type. Selecting .cer forces Root and disables My, while
    ''' selecting .pfx (.cer unchecked) forces My and disables Root. The location options are left
    ''' alone.
    ''' </summary>
    Private Sub optCerCert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCerCert.CheckedChanged

        Dim blnCerCertIsChecked As Boolean = True

        If optCerCert.Checked = False Then
            optMy.Checked = True
            optMy.Enabled = True
            optRoot.Checked = False
            optRoot.Enabled = False
        ElseIf optCerCert.Checked = blnCerCertIsChecked Then
            optMy.Checked = False
            optMy.Enabled = False
            optRoot.Checked = True
            optRoot.Enabled = True
        End If

    End Sub


    Private Sub btnVersionMajor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVersionMajor.Click

        MessageBox.Show("Major OS Ver:  " & System.Environment.OSVersion.Version.Major, "Version Info", MessageBoxButtons.OK)

        Dim _xpVersion As String = "5.1"
        ' Builds "Major.Minor" for comparison with "5.1". For example, version 6.1 gives "6.1", so
        ' no message appears.
        Dim _xpVersionMatch As String = String.Format("{0}.{1}", System.Environment.OSVersion.Version.Major, System.Environment.OSVersion.Version.Minor)

        If _xpVersion.Equals(_xpVersionMatch) Then
            MessageBox.Show("You are running Windows XP.")
        End If

    End Sub


    Private Sub btnMinorOSVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinorOSVer.Click

        MessageBox.Show("Minor OS Ver:  " & System.Environment.OSVersion.Version.Minor, "Version Info", MessageBoxButtons.OK)

    End Sub


#End Region

#Region "Subs n Functions"

    ''' <summary>
    ''' Checks LocalMachine only, whatever location is selected. The loop visits Root (i = 0), then
    ''' My (i = 1), finds certificates by issuer name, and sets the matching flag from their
    ''' subjects.
    ''' </summary>
    Private Sub CheckCertStatus()
        'This looks for in two places, Root/LocalMachine and My/LocalMachine both places!

        Dim _checkStore As X509Store = Nothing
        Dim _certColl As X509Certificate2Collection


        For i As Integer = 0 To 1

            If i = 0 Then
                _checkStore = New X509Store(StoreName.Root, StoreLocation.LocalMachine)
            End If

            If i = 1 Then
                _checkStore = New X509Store(StoreName.My, StoreLocation.LocalMachine)
            End If


            _checkStore.Open(OpenFlags.ReadOnly)

            _certColl = New X509Certificate2Collection
            ' With validOnly False, expired or untrusted certificates still count as found.
            _certColl = _checkStore.Certificates.Find(X509FindType.FindByIssuerName, ISSUER_NAME, False)

            ' An empty result clears the flag for that store, so a removed certificate stops
            ' showing as installed.
            If _certColl.Count = 0 Then

                ' X509Store.Name gives the store name as text, so it is compared with the enum
                ' member's name ("Root" or "My").
                If _checkStore.Name = [Enum].GetName(GetType(Security.Cryptography.X509Certificates.StoreName), Security.Cryptography.X509Certificates.StoreName.Root) Then
                    _rootCerExists = False
                End If

                If _checkStore.Name = [Enum].GetName(GetType(Security.Cryptography.X509Certificates.StoreName), Security.Cryptography.X509Certificates.StoreName.My) Then
                    _myPfxExists = False
                End If

            End If

            ' Each certificate overwrites the flag, so the last one in the collection decides. For
            ' example, with two matches in My, subjects CN=PPCSIGNEDBYCA2 then CN=OTHER, the flag
            ' ends False.
            For Each c As X509Certificate2 In _certColl
                If _checkStore.Name = [Enum].GetName(GetType(Security.Cryptography.X509Certificates.StoreName), Security.Cryptography.X509Certificates.StoreName.Root) Then
                    ' Upper-casing makes the check case-insensitive, but the subject must consist
                    ' of exactly this single CN, so a subject with more parts does not match.
                    If c.SubjectName.Name.ToUpper.ToString() = CA_SUBJECT_NAME Then
                        _rootCerExists = True
                    Else
                        _rootCerExists = False
                    End If
                End If

                If _checkStore.Name = [Enum].GetName(GetType(Security.Cryptography.X509Certificates.StoreName), Security.Cryptography.X509Certificates.StoreName.My) Then
                    If c.SubjectName.Name.ToUpper.ToString() = MY_SUBJECT_NAME Then
                        _myPfxExists = True
                    Else
                        _myPfxExists = False
                    End If
                End If

            Next

        Next

    End Sub

    Private Sub SetCertPaths()
        ' Both files are expected in the same directory as the running application.
        _cerCertPath = Path.Combine(My.Application.Info.DirectoryPath, _cerCertName)
        _pfxCertPath = Path.Combine(My.Application.Info.DirectoryPath, _pfxCertName)
    End Sub


    Private Sub InstallCert(ByVal _certPath As String)

        Dim _certStore = New X509Store(_storeName, _storeLocation)
        ' PersistKeySet with MachineKeySet keeps the .pfx private key in the machine key store
        ' after the process ends, so the stored certificate stays usable. The same password is
        ' passed for both file types.
        Dim _certToInstall = New X509Certificate2(_certPath, CERT_PASSWORD, X509KeyStorageFlags.PersistKeySet Or X509KeyStorageFlags.MachineKeySet)

        _certStore.Open(OpenFlags.ReadWrite)
        _certStore.Add(_certToInstall)
        _certStore.Close()

    End Sub

    Private Sub RemoveCert(ByVal _certPath As String)

        ' Re-reads the option buttons and store state, so the store used is the one selected at
        ' the moment of removal.
        Init()
        SetCertPaths()
        CheckCertStatus()

        Dim _certStore = New X509Store(_storeName, _storeLocation)
        Dim _certToInstall = New X509Certificate2(_certPath, CERT_PASSWORD, X509KeyStorageFlags.PersistKeySet Or X509KeyStorageFlags.MachineKeySet)

        _certStore.Open(OpenFlags.ReadWrite)
        ' The store finds the entry by matching the certificate loaded from the file.
        _certStore.Remove(_certToInstall)
        _certStore.Close()

    End Sub

    ''' <summary>
    ''' Runs the certificate configuration tool from the application directory with fixed arguments
    ''' that name the LocalMachine My store, the certificate subject and an account. It does not
    ''' wait for the tool to finish.
    ''' </summary>
    Private Sub GrantPermission()

        Dim _certX409Path As String = My.Application.Info.DirectoryPath
        Dim RunElevated As New ProcessStartInfo

        ' ShellExecute is required for the "runas" verb below to take effect.
        RunElevated.UseShellExecute = True             '.UseShellExecute = False will throw the error, "The specified executable is not a valid application for this OS platform."

        RunElevated.FileName = WIN_CERT_EXE_NAME
        RunElevated.WorkingDirectory = _certX409Path
        RunElevated.Arguments = WIN_CERT_ARGS

        '..NOTE:  the major version is 6 for Vista and Win7
        Dim OSVersion As Integer = GetOSMajorVersion()

        ' Major version 6 or later gets the elevation verb; earlier versions start the tool
        ' normally.
        If OSVersion >= 6 Then               'if os=VISTA or higher then set RunAs to admin mode... earlier versions of windows don't have the RunAs verb!

            ' Make the process and set it to run as administrator and start it.
            RunElevated.Verb = "runas"

        End If

        ' If the tool is missing, the user sees a message and the permission step is skipped,
        ' while the install itself still stands.
        If Not File.Exists(Path.Combine(_certX409Path, RunElevated.FileName)) Then
            MessageBox.Show("Skipping process")
        Else
            Process.Start(RunElevated)
        End If

    End Sub

    Private Function GetOSMajorVersion() As Integer

        Return Environment.OSVersion.Version.Major

    End Function

#End Region

End Class
