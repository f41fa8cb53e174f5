' Defines two serializable records used for callbacks. The first is a data contract that holds one
' payment field's name, its old and new values, a format value, and the messages for prompting,
' for a missing value and for a bad format. The second pairs an endpoint type with exactly one
' delivery target: either a TCP callback worker or an ICallbackEndpoint. Each constructor fills
' one target and sets the other to Nothing, so callers can tell which path to use by checking
' which field is set.
Imports System.Runtime.Serialization
Imports Ixdara.Infra.TCPIPServer
Imports Ixdara.PAYwarePC.Server

Namespace CallbackManager

    ''' <summary>
    ''' DataContractSerializer only serializes members marked DataMember, so the seven properties
    ''' are written and their private backing fields are not. The Serializable attribute also lets
    ''' binary serialization copy those private fields directly.
    ''' </summary>
    <Serializable()> <DataContract()> Public Class PaymentValidationField
        Private _requiredMessage As String
        <DataMember()> Public Property RequiredMessage() As String
            Get
                Return _requiredMessage
            End Get

            Set(ByVal value As String)
                _requiredMessage = value
            End Set
        End Property
        Private _formatMessage As String
        <DataMember()> Public Property FormatMessage() As String
            Get
                Return _formatMessage
            End Get

            Set(ByVal value As String)
                _formatMessage = value
            End Set
        End Property
        Private _formatValue As String
        <DataMember()> Public Property FormatValue() As String
            Get
                Return _formatValue
            End Get

            Set(ByVal value As String)
                _formatValue = value
            End Set
        End Property
        Private _promptMessage As String
        <DataMember()> Public Property PromptMessage() As String
            Get
                Return _promptMessage
            End Get

            Set(ByVal value As String)
                _promptMessage = value
            End Set
        End Property
        Private _nameField As String
        <DataMember()> Public Property NameField() As String
            Get
                Return _nameField
            End Get

            Set(ByVal value As String)
                _nameField = value
            End Set
        End Property
        Private _oldValue As String
        <DataMember()> Public Property OldValue() As String
            Get
                Return _oldValue
            End Get

            Set(ByVal value As String)
                _oldValue = value
            End Set
        End Property
        Private _newValue As String
        <DataMember()> Public Property NewValue() As String
            Get
                Return _newValue
            End Get

            Set(ByVal value As String)
                _newValue = value
            End Set
        End Property

    End Class

    <Serializable()> Public Class CallbackEndPointData

        ''' <summary>
        ''' With NonSerialized, binary serialization skips this field, so after deserialization it
        ''' holds its default value rather than the original endpoint type.
        ''' </summary>
        <NonSerialized()> _
        Public _endPointType As EndPointType

        ''' <summary>
        ''' This field is skipped in the same way, so a deserialized copy has Nothing here even if
        ''' the original held a TCP worker.
        ''' </summary>
        <NonSerialized()> _
        Public _tcpCallbackWorker As TcpCallbackWorker

        ''' <summary>
        ''' This field has no NonSerialized mark, so binary serialization includes it, and the
        ''' object it references must itself be serializable or serialization fails.
        ''' </summary>
        Public _callbackEndpoint As ICallbackEndpoint

        ''' <summary>
        ''' This constructor used in case of EndpointType is TCPIP-Endpoint, to send callback to PinPad Controller
        ''' </summary>
        Public Sub New(ByVal endPointType As EndPointType, ByVal tcpCallbackWorker As TcpCallbackWorker)
            _endPointType = endPointType
            _tcpCallbackWorker = tcpCallbackWorker
            ' Clearing the other target keeps the rule that only one delivery path is set.
            _callbackEndpoint = Nothing
        End Sub

        ''' <summary>
        ''' This constructor used in case of EndpointType is WCF-Endpoint, to send callback to Application
        ''' </summary>
        Public Sub New(ByVal endPointType As EndPointType, ByVal callbackEndpoint As ICallbackEndpoint)
            _endPointType = endPointType
            ' This is the mirror of the TCP constructor: the worker is cleared and only the
            ' callback endpoint is kept.
            _tcpCallbackWorker = Nothing
            _callbackEndpoint = callbackEndpoint
        End Sub

    End Class

End Namespace
