' Wraps one role row of the user dataset and is built only through CreateRole. It exposes the
' role's id, its privilege bitmask, the Privilege enum values that mask covers, and a display name
' that is localized for built-in roles.
Namespace SystemServices.Security.UserManagement
    '/// Role class
    Public NotInheritable Class Role
        Private Const ROLE_NAME_ADMIN As String = "Administrator"
        Private Const ROLE_NAME_MGR As String = "Manager"

        Private _isUserDefined As Boolean
        Private _privilege As Integer
        Private _id As Integer
        Private _name As String

        Public ReadOnly Property IsUserDefined() As Boolean
            Get
                Return _isUserDefined
            End Get
        End Property
        Public ReadOnly Property PrivilegeBitmask() As Integer
            Get
                Return _privilege
            End Get
        End Property
        Public ReadOnly Property RoleID() As Integer
            Get
                Return _id
            End Get
        End Property
        Public ReadOnly Property Name() As String
            Get
                ' Built-in roles map stored names to resource text: Administrator and Manager to
                ' their own strings, and any other stored name to the Clerk string.
                If _isUserDefined Then Return _name

                Select Case _name
                    Case ROLE_NAME_ADMIN
                        Return My.Resources.UserManagementSystemRoles.Administrator
                    Case ROLE_NAME_MGR
                        Return My.Resources.UserManagementSystemRoles.Manager
                    Case Else
                        Return My.Resources.UserManagementSystemRoles.Clerk
                End Select
            End Get
        End Property

        Public ReadOnly Property Privileges() As Privilege()
            Get
                Dim pList As New System.Collections.Generic.List(Of Privilege)
                Dim privilegeValues As Array = System.Enum.GetValues(GetType(Privilege))
                For Each p As Privilege In privilegeValues
                    ' The Integer And result is read as a Boolean, so a member is listed when it
                    ' shares any bit with the mask: mask 4 lists a member valued 6, and a member
                    ' valued 0 is never listed.
                    If p And _privilege Then
                        pList.Add(p)
                    End If
                Next
                Return pList.ToArray
            End Get
        End Property

        Private Sub New(ByVal dr As UserInfoDataSet.RoleRow)
            _isUserDefined = dr.is_user_defined
            _privilege = dr.privilege_bitmask
            _id = dr.role_id
            _name = dr.role_name
        End Sub

        Public Shared Function CreateRole(ByVal dr As UserInfoDataSet.RoleRow) As Role
            Return New Role(dr)
        End Function
    End Class
End Namespace
