' AccountInfo and ReadOnlyAccountInfoDictionary: an account of the payment server as its contract
' returns it (GetAccountInfo, GetAllAccountInfo) and the server's read-only map of its accounts.
' Written for this library from their callers (IPAYwarePCServiceEndpoint, IServerInstance).
Imports System.Collections.ObjectModel
Imports System.Runtime.Serialization
Imports Ixdara.PAYwarePC.Server

Namespace Connectors

    ''' <summary>
    ''' The concrete IAccountInfo sent over WCF. Only members marked DataMember cross the boundary.
    ''' </summary>
    <Serializable()> <DataContract()> Public Class AccountInfo
        Implements IAccountInfo

        <DataMember()> Public Property FriendlyName() As String Implements IAccountInfo.FriendlyName

        <DataMember()> Public Property ProcessorPaymentTypes() As Dictionary(Of PaymentType, String) Implements IAccountInfo.ProcessorPaymentTypes

        <DataMember()> Public Property Clients() As String() Implements IAccountInfo.Clients

    End Class

    ''' <summary>
    ''' The server's accounts keyed by account id; a read-only view over the dictionary it is given.
    ''' </summary>
    Public Class ReadOnlyAccountInfoDictionary
        Inherits ReadOnlyDictionary(Of Long, IAccountInfo)

        Public Sub New(ByVal accounts As IDictionary(Of Long, IAccountInfo))
            MyBase.New(accounts)
        End Sub

    End Class

End Namespace
