' Login outcomes: Success is 0, AuthError is -1, and the others run from 1 to 6.
Namespace SystemServices.Security.UserManagement
Public Enum AuthenticationResult
    AuthError = -1
    Success = 0
    BadPassword = 1
    ExpiredPassword = 2
    BadUser = 3
    FirstLogin = 4
    InvalidPassword = 5
    DeactivatedUser = 6
End Enum
End Namespace
