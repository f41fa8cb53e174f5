' Three store-and-forward states valued 0 to 2, with NotApplicable as the default.
Namespace StoreAndForward
Public Enum SafStatus
    NotApplicable
    LocallyApproved
    PendingOnlineApproval
End Enum
End Namespace
