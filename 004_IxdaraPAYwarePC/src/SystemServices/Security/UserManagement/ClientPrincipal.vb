Imports System.Security.Principal
Imports Ixdara.PAYwarePC.Util

Namespace SystemServices.Security.UserManagement
    '/// ClientPrincipal class
    ''' <summary>
    ''' <para>
    ''' Represents a generic set of information known about a client 
    ''' application. This class is used instead of the WindowsPrincipal class
    ''' </para> 
    ''' <para>
    ''' A PrincipalPermission can be requested via an attribute and demanded imperatively
    ''' </para>
    '''<para>
    ''' Certain classes in mscorlib cache and verify their demands at the cost of adding a 
    ''' HostSecurityManager between them and the SecurityManager:
    ''' RegistryPermission, PrintingPermission, FileIOPermission, FileDialogPermission,
    ''' SecurityPermission, and PrincipalPermission.
    ''' The principal policy for an unmanaged thread is set by calling AppDomain.SetPrincipalPolicy. 
    ''' </para>
    ''' </summary>
    '''<seealso cref="GenericPrincipal" />
    '''<seealso cref="WindowsPrincipal" />
    '''<seealso cref="System.Security.Permissions.PrincipalPermission" />
    '''<seealso cref="System.Security.HostSecurityManager" >Security in AppDomains</seealso>
    ''' <example>
    '''     There are multiple ways of implementing a role-based security scheme.  The 
    '''     easiest way for a smaller system is to put the identity and authentication 
    '''     secrets into a configuration file.  This is simple, but very hard to manage 
    '''     on an enterprise scale.
    ''' </example>
    Public NotInheritable Class ClientPrincipal
        Implements IPrincipal

        ''' <summary>
        ''' Pairs a User with the password supplied for it. Identity and IsInRole pass straight
        ''' through to that User.
        ''' </summary>
        Private _user As User
        ''' <summary>
        ''' Kept as a plain String for the principal's lifetime and returned unchanged by Password.
        ''' </summary>
        Private _pw As String

        Public ReadOnly Property User() As User
            Get
                Return _user
            End Get
        End Property

        Public ReadOnly Property Password() As String
            Get
                Return _pw
            End Get
        End Property

        ''' <summary>
        ''' Neither argument is checked here. A Nothing user fails later, when Identity or IsInRole
        ''' dereferences it.
        ''' </summary>
        Public Sub New(ByVal user As User, ByVal pw As String)
            _user = user
            _pw = pw
        End Sub

        ''' <summary>
        ''' Private, so outside callers must go through the two-argument constructor.
        ''' </summary>
        Private Sub New()
            MyBase.New()
        End Sub

        Public ReadOnly Property Identity() As System.Security.Principal.IIdentity Implements System.Security.Principal.IPrincipal.Identity
            Get
                Return _user.Identity
            End Get
        End Property

        Public Function IsInRole(ByVal role As String) As Boolean Implements System.Security.Principal.IPrincipal.IsInRole
            ' This check ignores level and entity. Account- or client-scoped checks need User's
            ' own methods.
            Return _user.IsInRole(role)
        End Function
    End Class
End Namespace
