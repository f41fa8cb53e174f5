Namespace SystemServices.Security.UserManagement
''' <summary>
''' Values start at zero, so Success is 0 and reordering renumbers members.
''' </summary>
Public Enum PasswordResetResult
    Success
    AuthenticationFailed
    HistoryCheckFailed
    FormatCheckFailed

End Enum
End Namespace
