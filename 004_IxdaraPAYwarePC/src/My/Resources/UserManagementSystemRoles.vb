' UserManagementSystemRoles: the display names of the built-in roles that Role.Name returns, read
' from UserManagementSystemRoles.resx like PayDefResources reads its own.
Option Strict Off
Option Explicit On

Namespace My.Resources
    Friend Class UserManagementSystemRoles

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Ixdara.PAYwarePC.UserManagementSystemRoles", GetType(UserManagementSystemRoles).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property Administrator() As String
            Get
                Return ResourceManager.GetString("Administrator")
            End Get
        End Property

        Friend Shared ReadOnly Property Manager() As String
            Get
                Return ResourceManager.GetString("Manager")
            End Get
        End Property

        Friend Shared ReadOnly Property Clerk() As String
            Get
                Return ResourceManager.GetString("Clerk")
            End Get
        End Property
    End Class
End Namespace
