' Represents a signed-in user as an IPrincipal backed by a UserInfoDataSet that holds the user
' row, the role rows and the user-role links with their authorization level and entity. Role
' checks match role names, and privilege checks test role bitmasks. Both widen scope from a client
' to its account and then to system, where the account comes from
' Utilities.GetAccountIDFromClientID. CreateUsers splits a multi-user dataset into one dataset per
' user, because the constructor reads only the first User row.
Imports System.Collections.Generic
Imports System.Security.Principal
Imports Ixdara.PAYwarePC.Util
Namespace SystemServices.Security.UserManagement
    Public NotInheritable Class User
        Implements IPrincipal

        Private _iid As IIdentity
        Private _ds As UserInfoDataSet

        Private Sub New(ByVal ds As UserInfoDataSet)
            _ds = ds
            ' The dataset must hold at least one User row; indexing an empty table throws.
            _iid = UserIdentity.CreateUserIdentity(_ds.User(0).user_name)
        End Sub

        Public ReadOnly Property UserInfo() As UserInfoDataSet
            Get
                Return _ds
            End Get
        End Property

        Public ReadOnly Property Identity() As IIdentity Implements IPrincipal.Identity
            Get
                Return _iid
            End Get
        End Property

        ''' <summary>
        ''' Matches links at every authorization level and entity, unlike the scoped checks below,
        ''' and stops at the first role row whose name equals the argument.
        ''' </summary>
        Public Function IsInRole(ByVal role As String) As Boolean Implements IPrincipal.IsInRole
            Dim isInRoleResult As Boolean = False

            If Not _ds Is Nothing AndAlso Not _ds.UserRoles Is Nothing Then
                Dim dt As UserInfoDataSet.UserRolesDataTable = _ds.UserRoles
                If dt.Count > 0 Then
                    For Each dr As UserInfoDataSet.UserRolesRow In dt.Rows
                        If dr.RoleRow.role_name = role Then
                            isInRoleResult = True
                            Exit For
                        End If
                    Next
                End If
            End If

            Return isInRoleResult
        End Function

        Public Function IsInSystemRole(ByVal role As String) As Boolean
            Dim isInRole As Boolean = False

            If Not _ds Is Nothing AndAlso Not _ds.UserRoles Is Nothing Then
                Dim dt As UserInfoDataSet.UserRolesDataTable = _ds.UserRoles
                If dt.Count > 0 Then
                    ' Concatenating the enum gives its numeric value, the same filter the
                    ' privilege checks build with CInt.
                    Dim drArray() As DataRow = dt.Select("auth_level_id = " & AuthorizationLevel.System)

                    For Each dr As UserInfoDataSet.UserRolesRow In drArray
                        If dr.RoleRow.role_name = role Then
                            isInRole = True
                            Exit For
                        End If
                    Next
                End If
            End If

            Return isInRole
        End Function

        Public Function IsInAccountRole(ByVal role As String, ByVal accountId As Long) As Boolean
            Return (IsInSystemRole(role) OrElse IsInEntityRole(role, AuthorizationLevel.Account, accountId))
        End Function

        ''' <summary>
        ''' Example: for client 12 whose account is 3, this is true for a matching system role, an
        ''' account role on entity 3, or a client role on entity 12.
        ''' </summary>
        Public Function IsInClientRole(ByVal role As String, ByVal clientId As Long) As Boolean
            Return (IsInAccountRole(role, Utilities.GetAccountIDFromClientID(clientId.ToString)) OrElse IsInEntityRole(role, AuthorizationLevel.Client, clientId))
        End Function

        Public Function IsInEntityRole(ByVal role As String, ByVal authLevel As AuthorizationLevel, ByVal entityId As Long) As Boolean
            Dim isInRole As Boolean = False

            If Not _ds Is Nothing AndAlso Not _ds.UserRoles Is Nothing Then
                Dim dt As UserInfoDataSet.UserRolesDataTable = _ds.UserRoles
                If dt.Count > 0 Then
                    Dim drArray() As DataRow = dt.Select(String.Format("auth_level_id = {0} AND entity_id = {1}", CInt(authLevel), entityId))

                    For Each dr As UserInfoDataSet.UserRolesRow In drArray
                        If dr.RoleRow.role_name = role Then
                            isInRole = True
                            Exit For
                        End If
                    Next
                End If
            End If

            Return isInRole
        End Function

        ' here to return the best we can do until Ixdara.PAYware.SystemServices.Security.Privelege can be moved to a utility assembly
        Public Function HasSystemPrivilege(ByVal privilege As Privilege) As Boolean
            Dim hasPrivilege As Boolean = False

            ' Requires _ds and its UserRoles table to be set, since no Nothing check precedes this
            ' access.
            Dim dt As UserInfoDataSet.UserRolesDataTable = _ds.UserRoles
            Dim drArray() As DataRow = dt.Select(String.Format("auth_level_id = {0}", CInt(AuthorizationLevel.System)))
            Dim userPrivilege As Integer
            For Each dr As DataRow In drArray
                ' Select returns plain DataRows, so the cast is needed to reach the parent RoleRow
                ' and its bitmask.
                userPrivilege = CType(dr, UserInfoDataSet.UserRolesRow).RoleRow.privilege_bitmask
                ' A role mask with the Privilege.All bit grants every privilege. Otherwise any
                ' shared bit is enough: a mask of 6 against a requested value of 4 gives 6 And 4 =
                ' 4, which is nonzero.
                If (userPrivilege And Privilege.All) <> 0 OrElse (userPrivilege And privilege) <> 0 Then
                    hasPrivilege = True
                    Exit For
                End If
            Next

            Return hasPrivilege
        End Function

        Public Function HasAccountPrivilege(ByVal privilege As Privilege, ByVal accountId As Long) As Boolean
            Return (HasSystemPrivilege(privilege) OrElse HasEntityPrivilege(privilege, AuthorizationLevel.Account, accountId))
        End Function

        Public Function HasClientPrivilege(ByVal privilege As Privilege, ByVal clientId As Long) As Boolean
            ' Same widening as IsInClientRole: system, then the client's account, then the client
            ' itself.
            Return (HasAccountPrivilege(privilege, Utilities.GetAccountIDFromClientID(clientId.ToString)) OrElse HasEntityPrivilege(privilege, AuthorizationLevel.Client, clientId))
        End Function

        Public Function HasEntityPrivilege(ByVal privilege As Privilege, ByVal authLevel As AuthorizationLevel, ByVal entityId As Long) As Boolean
            Dim hasPrivilege As Boolean = False

            Dim dt As UserInfoDataSet.UserRolesDataTable = _ds.UserRoles
            Dim drArray() As DataRow = dt.Select(String.Format("auth_level_id = {0} AND entity_id = {1}", CInt(authLevel), entityId))
            Dim userPrivilege As Integer
            For Each dr As DataRow In drArray
                userPrivilege = CType(dr, UserInfoDataSet.UserRolesRow).RoleRow.privilege_bitmask
                If (userPrivilege And Privilege.All) <> 0 OrElse (userPrivilege And privilege) <> 0 Then
                    hasPrivilege = True
                    Exit For
                End If
            Next

            Return hasPrivilege
        End Function

        ''' <summary>
        ''' The dataset is kept as given, so later edits to it show through UserInfo and the role
        ''' checks.
        ''' </summary>
        Public Shared Function CreateUser(ByVal ds As UserInfoDataSet) As User
            Return New User(ds)
        End Function

        ''' <summary>
        ''' Each result gets a fresh dataset with every role row, one user row and only that user's
        ''' links, so IsInRole and the bitmask checks see no other user's roles; an empty User table
        ''' gives an empty array.
        ''' </summary>
        Public Shared Function CreateUsers(ByVal ds As UserInfoDataSet) As User()
            Dim ar As New List(Of User)
            For Each u As UserInfoDataSet.UserRow In ds.User
                Dim t As New UserInfoDataSet
                ' Roles are imported before the links so each link's RoleRow resolves inside the
                ' new dataset.
                For Each r As UserInfoDataSet.RoleRow In ds.Role
                    t.Role.ImportRow(r)
                Next
                t.User.ImportRow(u)
                For Each r As UserInfoDataSet.UserRolesRow In u.GetUserRolesRows
                    t.UserRoles.ImportRow(r)
                Next
                ' ImportRow keeps each source row's state, so this marks the copied rows
                ' Unchanged.
                t.AcceptChanges()
                ar.Add(User.CreateUser(t))
            Next
            Return ar.ToArray
        End Function
    End Class
End Namespace
