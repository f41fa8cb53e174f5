Imports Ixdara.PAYwarePC.Server

Namespace OfflineManager

    Public Interface IOfflineManager

        ''' <summary>
        ''' Takes one PaymentTransaction and returns no result to the caller.
        ''' </summary>
        Sub StoreOffline(ByVal tx As PaymentTransaction)


    End Interface

End Namespace
