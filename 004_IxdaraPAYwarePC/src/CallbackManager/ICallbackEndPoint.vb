Imports System.ServiceModel


Namespace CallbackManager
    ''' <summary>
    ''' ICallbackManagerContract names this interface as its CallbackContract, so the service calls
    ''' these operations back on connected clients.
    ''' </summary>
    Public Interface ICallbackEndpoint

        <OperationContract()> _
      Function SendPrompt(ByVal field As PaymentValidationField) As String

        <OperationContract()> _
        Function Exists(ByVal clientId As String) As Boolean

    End Interface
End Namespace
