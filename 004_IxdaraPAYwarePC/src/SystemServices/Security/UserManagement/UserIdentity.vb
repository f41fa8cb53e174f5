Imports System.Security.Principal
Namespace SystemServices.Security.UserManagement
    '/// UserIdentity class
    '''<summary>
    ''' Represents a user of the requesting client application.
    '''</summary>
    Public NotInheritable Class UserIdentity
        Implements IIdentity

        ''' <summary>
        ''' Reported as AuthenticationType for every identity this class creates.
        ''' </summary>
        Private Const AUTH_TYPE_NAME As String = "PCC"

        ''' <summary>
        ''' Set once at creation and never changed.
        ''' </summary>
        Private _name As String

        Private Sub New(ByVal userName As String)
            _name = userName
        End Sub

        Public ReadOnly Property Name() As String Implements IIdentity.Name
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property AuthenticationType() As String Implements IIdentity.AuthenticationType
            Get
                Return AUTH_TYPE_NAME
            End Get
        End Property

        Public ReadOnly Property IsAuthenticated() As Boolean Implements IIdentity.IsAuthenticated
            Get
                ' Always True: this type holds only a name and does no verification of its own.
                Return True
            End Get
        End Property
        '''<remarks>
        ''' Internal so other assemblies cannot access it. Instantiation should only be done from within this assembly.
        '''</remarks>
        Friend Shared Function CreateUserIdentity(ByVal userName As String) As UserIdentity
            Return New UserIdentity(userName)
        End Function
    End Class
End Namespace
