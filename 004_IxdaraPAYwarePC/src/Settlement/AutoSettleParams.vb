' Defines the data contract for an automatic settlement schedule and its outcome. AutoSettleParams
' carries when to settle, mail recipients and subject, a removal flag, the client, the payment
' type and user credentials. It also nests an AutoSettleParamsResult that reports success or an
' error reason. Both classes are plain property bags over backing fields and neither validates or
' computes anything, so any checks belong to the code that fills or reads them. Members marked
' DataMember travel with the contract, and LastTimeSettled is the one property of AutoSettleParams
' that does not.
Imports System.Runtime.Serialization

Imports Ixdara.PAYwarePC.Server

Namespace Settlement
    ''' <summary>
    ''' Data contract serialization is opt-in, so only the properties marked DataMember are written
    ''' and read; every public property here except LastTimeSettled is marked.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute()> _
    Public Class AutoSettleParams
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ScheduleTime() As DateTime
            Get
                Return _scheduleTime
            End Get
            Set(ByVal value As DateTime)
                _scheduleTime = value
            End Set
        End Property
        Private _scheduleTime As DateTime

        ''' <summary>
        ''' Has no DataMember attribute, so this value is not serialized and stays at
        ''' DateTime.MinValue on a deserialized instance.
        ''' </summary>
        Public Property LastTimeSettled() As DateTime
            Get
                Return _lastTimeSettled
            End Get
            Set(ByVal value As DateTime)
                _lastTimeSettled = value
            End Set
        End Property
        Private _lastTimeSettled As DateTime

        ''' <summary>
        ''' Recipients are held as single strings; nothing here splits them or checks the address
        ''' format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ToRecipients() As String
            Get
                Return _ToRecipients
            End Get
            Set(ByVal value As String)
                _ToRecipients = value
            End Set
        End Property
        Private _ToRecipients As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCRecipients() As String
            Get
                Return _CCRecipients
            End Get
            Set(ByVal value As String)
                _CCRecipients = value
            End Set
        End Property
        Private _CCRecipients As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property BCCRecipients() As String
            Get
                Return _BCCRecipients
            End Get
            Set(ByVal value As String)
                _BCCRecipients = value
            End Set
        End Property
        Private _BCCRecipients As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Subject() As String
            Get
                Return _subject
            End Get
            Set(ByVal value As String)
                _subject = value
            End Set
        End Property
        Private _subject As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property IsRemove() As Boolean
            Get
                Return _isRemove
            End Get
            Set(ByVal value As Boolean)
                _isRemove = value
            End Set
        End Property
        Private _isRemove As Boolean

        ''' <summary>
        ''' A Long, the same type TransactionStatus uses for the client ID at the front of status
        ''' IDs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientId() As Long
            Get
                Return _clientId
            End Get
            Set(ByVal value As Long)
                _clientId = value
            End Set
        End Property
        Private _clientId As Long

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property PaymentType() As Ixdara.PAYwarePC.Server.PaymentType
            Get
                Return _paymentType
            End Get
            Set(ByVal value As Ixdara.PAYwarePC.Server.PaymentType)
                _paymentType = value
            End Set
        End Property
        Private _paymentType As Ixdara.PAYwarePC.Server.PaymentType

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UserId() As String
            Get
                Return _userId
            End Get
            Set(ByVal value As String)
                _userId = value
            End Set
        End Property
        Private _userId As String

        ''' <summary>
        ''' Held exactly as assigned; the class applies no transformation to it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UserPwd() As String
            Get
                Return _userPwd
            End Get
            Set(ByVal value As String)
                _userPwd = value
            End Set
        End Property
        Private _userPwd As String

        ''' <summary>
        ''' Nothing until a caller assigns it; nesting it lets a result travel inside the same
        ''' contract as the parameters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AutoSettleParamsResult() As AutoSettleParamsResult
            Get
                Return _autoSettleParamsResult
            End Get
            Set(ByVal value As AutoSettleParamsResult)
                _autoSettleParamsResult = value
            End Set
        End Property

        Private _autoSettleParamsResult As AutoSettleParamsResult

    End Class

    ''' <summary>
    ''' Outcome record: IsSuccess defaults to False and ErrorReason to Nothing until they are set.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute()> _
    Public Class AutoSettleParamsResult
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property IsSuccess() As Boolean
            Get
                Return _isSuccess
            End Get
            Set(ByVal value As Boolean)
                _isSuccess = value
            End Set
        End Property
        Private _isSuccess As Boolean

        ''' <summary>
        ''' Free text; nothing here ties it to IsSuccess, so it may be set or left empty whatever
        ''' that flag holds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ErrorReason() As String
            Get
                Return _errorReason
            End Get
            Set(ByVal value As String)
                _errorReason = value
            End Set
        End Property
        Private _errorReason As String

    End Class
End Namespace
