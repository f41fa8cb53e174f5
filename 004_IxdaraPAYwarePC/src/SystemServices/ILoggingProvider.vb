Namespace SystemServices
''' <summary>
''' Exposes the ILoggingProvider method to log execution information
''' </summary>
Public Interface ILoggingProvider
    ''' <summary>
    ''' Levels run from Debug to Fatal. Only Error and Fatal have overloads that take an exception.
    ''' </summary>
    Sub LogDebug(ByVal message As String)
    Sub LogInfo(ByVal message As String)
    Sub LogWarning(ByVal message As String)
    Sub LogError(ByVal message As String)
    Sub LogError(ByVal message As String, ByVal ex As Exception)
    Sub LogFatal(ByVal message As String)
    Sub LogFatal(ByVal message As String, ByVal ex As Exception)
End Interface
End Namespace
