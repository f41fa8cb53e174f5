' Classifies processors into three kinds, valued 0, 1 and 2.
Namespace Server
Public Enum ProcessorType
    HOST_WITH_CLOSE
    HOST_WITHOUT_CLOSE
    TERMINAL
End Enum

End Namespace
