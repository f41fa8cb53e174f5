Namespace CallbackManager
    Public Interface ICallbackManager



        ''' <summary>
        ''' Returns a Boolean and takes the field array ByRef, so an implementation can hand back a
        ''' different array.
        ''' </summary>
        Function GetCorrections(ByVal clientId As String, ByRef inavlidFields() As PaymentValidationField) As Boolean

        Function HandlerExists(ByVal clientId As String) As Boolean


        Sub Init()

        Sub Shutdown()

    End Interface
End Namespace
