' Response outcomes valued 0 to 8, with SUCCESS first at 0 and UNKNOWN last at 8.
Namespace Server
Public Enum ResponseTerminationStatus
    SUCCESS
    NOT_PROCESSED
    NOT_PROCESSED_DB_FAILURE
    NOT_PROCESSED_PARAMETER_ERROR
    NOT_PROCESSED_COMM_FAILURE
    NOT_PROCESSED_TIMEOUT
    INDETERMINATE_STATUS
    PROCESSED_DB_FAILURE
    UNKNOWN
End Enum

End Namespace
