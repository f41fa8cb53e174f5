Imports System.ServiceModel

Namespace CallbackManager
    ''' <summary>
    ''' CallbackContract makes this a duplex WCF contract whose calls back to the client go through
    ''' ICallbackEndpoint.
    ''' </summary>
    <ServiceContractAttribute(CallbackContract:=GetType(ICallbackEndpoint))> _
 Public Interface ICallbackManagerContract

        ''' <summary>
        ''' Each operation declares ApplicationException as a fault, so the service can send it to
        ''' clients as a typed FaultException.
        ''' </summary>
        <OperationContractAttribute(), _
         FaultContract(GetType(ApplicationException))> _
        Sub Registerhandler(ByVal clientId As String, ByVal endpoint As CallbackEndPointData)


        <OperationContractAttribute(), _
         FaultContract(GetType(ApplicationException))> _
        Sub Unregisterhandler(ByVal clientId As String)

    End Interface

End Namespace
