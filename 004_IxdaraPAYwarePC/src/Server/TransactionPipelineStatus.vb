' Bit flags that combine: Processing Or Timeout is 3, and PipelineFailure alone is 256.
Namespace Server
<Flags()> _
Public Enum TransactionPipelineStatus
    UNKNOWN = 0
    Processing = 2 ^ 0
    Timeout = 2 ^ 1
    UserCancelled = 2 ^ 2
    ValidationFailure = 2 ^ 3
    ValidationSuccess = 2 ^ 4
    CommunicationSuccess = 2 ^ 5
    CommunicationFailure = 2 ^ 6
    PipelineComplete = 2 ^ 7
    PipelineFailure = 2 ^ 8
End Enum
End Namespace
