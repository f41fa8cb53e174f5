' Contract to read and store auto-settle parameters for a client id and payment type, plus Init
' and Shutdown.
Imports Ixdara.PAYwarePC.Server
Imports Ixdara.PAYwarePC.Server.Configuration

Namespace Settlement
Public Interface ISettlementManager
    Function GetAutoSettleParams(ByVal clientId As Long, ByVal paymentType As PaymentType) As AutoSettleParams

    Sub SetAutoSettleParams(ByVal autoSettleParams As AutoSettleParams)

    Sub Init()

    Sub Shutdown()
End Interface
End Namespace
