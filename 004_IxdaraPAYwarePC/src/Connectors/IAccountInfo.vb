Imports Ixdara.PAYwarePC.Server

Namespace Connectors

    Public Interface IAccountInfo

        Property FriendlyName() As String


        ''' <summary>
        ''' Dictionary keys are unique, so each PaymentType maps to at most one string.
        ''' </summary>
        Property ProcessorPaymentTypes() As Dictionary(Of PaymentType, String)

        Property Clients() As String()

    End Interface

End Namespace
