' Carries a user's dataset and an authentication result as a data contract. Both properties are
' DataMembers, so their names form the serialized shape, and the setters store whatever they get,
' Nothing included, without checks.
Imports System.Runtime.Serialization

Namespace SystemServices.Security.UserManagement
    <DataContract()> Public Class AuthenticationInfo
        Private _userInfo As UserInfoDataSet
        Private _authResult As AuthenticationResult

        <DataMember()> Public Property UserInfo() As UserInfoDataSet
            Get
                Return Me._userInfo
            End Get
            Set(ByVal value As UserInfoDataSet)
                Me._userInfo = value
            End Set
        End Property

        <DataMember()> Public Property AuthResult() As AuthenticationResult
            Get
                Return Me._authResult
            End Get
            Set(ByVal value As AuthenticationResult)
                Me._authResult = value
            End Set
        End Property
    End Class
End Namespace
