' Binds a server configuration section to typed properties: a queue timer value, a management
' client inactivity timeout, a logger name, a required endpoints collection, a required default
' pipeline element and an optional accounts collection. Each property reads and writes the base
' class indexer under its attribute name, and the declared validators and defaults apply to those
' values. EndpointCollection holds EndpointElement entries keyed by their type attribute, so an
' endpoint is looked up or removed by that type string or by its position.
Imports System.Configuration

Namespace Server.Configuration
    ''' <summary>
    ''' Transaction Pipeline configuration file section 
    ''' </summary>
    Public Class ServerSection
        Inherits System.Configuration.ConfigurationSection

        ''' <summary>
        ''' The validator accepts 0 through 60000 inclusive, because ExcludeRange is False; the
        ''' default is given as text and converted to Integer.
        ''' </summary>
        <ConfigurationProperty("queueTimer", DefaultValue:="100", IsKey:=False, IsRequired:=True), IntegerValidator(ExcludeRange:=False, MaxValue:=60000, MinValue:=0)> _
        Public Property QueueTimerInterval() As Integer
            Get
                Return CInt(Me("queueTimer"))
            End Get
            Set(ByVal value As Integer)
                Me("queueTimer") = value
            End Set
        End Property

        ''' <summary>The amount of time in minutes to set	inactivity timeout for the management client.</summary>
        <ConfigurationProperty("managementClientInactivityTimeout", DefaultValue:="5", IsKey:=False, IsRequired:=False), IntegerValidator(ExcludeRange:=False, MaxValue:=5, MinValue:=0)> _
        Public Property ManagementClientInactivityTimeout() As Integer
            Get
                ' The validator limits this to 0 through 5, so the default of 5 is also the
                ' largest value accepted.
                Return CInt(Me("managementClientInactivityTimeout"))
            End Get
            Set(ByVal Value As Integer)
                Me("managementClientInactivityTimeout") = Value
            End Set
        End Property

        ''' <summary>The logger name.</summary>
        <ConfigurationProperty("logger", IsRequired:=True, IsKey:=False)> _
        Public Property Logger() As String
            Get
                ' No default is declared, so the value can only come from the configuration file.
                Return Me("logger").ToString()
            End Get
            Set(ByVal Value As String)
                Me("logger") = Value
            End Set
        End Property

        ''' <summary>
        ''' Read-only because the collection instance comes from the base indexer; callers change
        ''' its contents rather than replacing it.
        ''' </summary>
        <ConfigurationProperty("endpoints", IsDefaultCollection:=False, IsRequired:=True)> _
        Public ReadOnly Property Endpoints() As EndpointCollection
            Get
                Return CType(Me("endpoints"), EndpointCollection)
            End Get
        End Property

        ''' <summary>The default pipeline.</summary>
        <ConfigurationProperty("defaultPipeline", IsDefaultCollection:=False, IsRequired:=True)> _
        Public Property DefaultPipeline() As PipelineElement
            Get
                Return CType(Me("defaultPipeline"), PipelineElement)
            End Get
            Set(ByVal Value As PipelineElement)
                Me("defaultPipeline") = Value
            End Set
        End Property

        ''' <summary>The additional accounts configuration collection.</summary>
        <ConfigurationProperty("accounts", IsDefaultCollection:=False, IsRequired:=False)> _
        Public ReadOnly Property Accounts() As AccountCollection
            Get
                Return CType(Me("accounts"), AccountCollection)
            End Get
        End Property

    End Class

    Public Class EndpointCollection
        Inherits System.Configuration.ConfigurationElementCollection
        Public Overrides ReadOnly Property CollectionType() As System.Configuration.ConfigurationElementCollectionType
            Get
                ' AddRemoveClearMap lets the configuration use add, remove and clear child
                ' elements, with entries matched by the key from GetElementKey.
                Return ConfigurationElementCollectionType.AddRemoveClearMap
            End Get
        End Property

        Protected Overrides Function CreateNewElement() As System.Configuration.ConfigurationElement
            ' Supplies a blank EndpointElement that the base collection fills from each add entry.
            Return New EndpointElement()
        End Function

        ''' <summary>
        ''' The key is the endpoint's type, so two entries with the same type string share one key.
        ''' </summary>
        Protected Overrides Function GetElementKey(ByVal element As System.Configuration.ConfigurationElement) As Object
            If TypeOf element Is EndpointElement Then
                Dim endpoint As EndpointElement = CType(element, EndpointElement)
                Return endpoint.Type
            End If
            ' Any element that is not an EndpointElement is rejected rather than given a key.
            Throw New ArgumentException("The specified element is not of the correct type.")
        End Function

        Public Shadows Property AddElementName() As String
            Get
                Return MyBase.AddElementName
            End Get
            Set(ByVal value As String)
                MyBase.AddElementName = value
            End Set
        End Property

        Public Shadows Property ClearElementName() As String
            Get
                Return MyBase.ClearElementName
            End Get
            Set(ByVal value As String)
                MyBase.ClearElementName = value
            End Set
        End Property

        Public Shadows ReadOnly Property RemoveElementName() As String
            Get
                Return MyBase.RemoveElementName
            End Get
        End Property

        Public Shadows ReadOnly Property Count() As Integer
            Get
                Return MyBase.Count
            End Get
        End Property

        ''' <summary>
        ''' Index-based access; the setter replaces an entry in place.
        ''' </summary>
        Default Public Overloads Property Item(ByVal index As Integer) As EndpointElement
            Get
                Return CType(MyBase.BaseGet(index), EndpointElement)
            End Get
            Set(ByVal value As EndpointElement)
                ' Removes the old entry first and then inserts at the same index. For example,
                ' setting index 1 in a three-entry collection removes entry 1 and puts the new one
                ' there, leaving three entries.
                If MyBase.BaseGet(index) IsNot Nothing Then
                    MyBase.BaseRemoveAt(index)
                End If
                MyBase.BaseAdd(index, value)
            End Set
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal type As String) As EndpointElement
            Get
                ' Looks the endpoint up by its type key.
                Return CType(MyBase.BaseGet(type), EndpointElement)
            End Get
        End Property

        Public Function IndexOf(ByVal endpoint As EndpointElement) As Integer
            If endpoint Is Nothing Then
                Throw New ArgumentNullException("endpoint")
            End If
            ' Returns the position found by the base collection.
            Return MyBase.BaseIndexOf(endpoint)
        End Function

        Public Sub Add(ByVal endpoint As EndpointElement)
            If endpoint Is Nothing Then
                Throw New ArgumentNullException("endpoint")
            End If
            ' MyBase calls the inherited BaseAdd directly, so this path does not go through the
            ' override below.
            MyBase.BaseAdd(endpoint)
        End Sub

        Protected Overrides Sub BaseAdd(ByVal element As System.Configuration.ConfigurationElement)
            ' Passing False means an element whose type key is already present does not raise an
            ' error on this path.
            BaseAdd(element, False)
        End Sub

        Public Sub Remove(ByVal endpoint As EndpointElement)
            If endpoint Is Nothing Then
                Throw New ArgumentNullException("endpoint")
            End If
            ' Removal goes by the type key, and only when the element is found in the collection;
            ' otherwise nothing happens.
            If MyBase.BaseIndexOf(endpoint) >= 0 Then
                MyBase.BaseRemove(endpoint.Type)
            End If
        End Sub


        Public Sub RemoveAt(ByVal index As Integer)
            ' Only negative indexes are rejected here; other indexes are left to the base
            ' collection.
            If index < 0 Then
                Throw New ArgumentOutOfRangeException("index")
            End If
            MyBase.BaseRemoveAt(index)
        End Sub

        Public Sub Remove(ByVal type As String)
            ' An empty type string is rejected with the same exception as Nothing.
            If String.IsNullOrEmpty(type) Then
                Throw New ArgumentNullException("type")
            End If
            MyBase.BaseRemove(type)
        End Sub

        Public Sub Clear()
            MyBase.BaseClear()
        End Sub


    End Class

    Public Class EndpointElement
        Inherits System.Configuration.ConfigurationElement

        ''' <summary>
        ''' The type attribute is the collection key and defaults to "TCP".
        ''' </summary>
        <ConfigurationProperty("type", DefaultValue:="TCP", IsKey:=True, IsRequired:=True)> _
        Public Property Type() As String
            Get
                Return Me("type").ToString()
            End Get
            Set(ByVal Value As String)
                Me("type") = Value
            End Set
        End Property

        ''' <summary>
        ''' The address is kept as text with a text default; it is not parsed here.
        ''' </summary>
        <ConfigurationProperty("address", DefaultValue:="31419", IsKey:=False, IsRequired:=True)> _
        Public Property Address() As String
            Get
                Return Me("address").ToString()
            End Get
            Set(ByVal Value As String)
                Me("address") = Value
            End Set
        End Property

        ''' <summary>
        ''' Optional; the mode stays a free string and is not checked against a fixed set of values.
        ''' </summary>
        <ConfigurationProperty("security_mode", DefaultValue:="Transport", IsKey:=False, IsRequired:=False)> _
        Public Property SecurityMode() As String
            Get
                Return Me("security_mode").ToString()
            End Get
            Set(ByVal Value As String)
                Me("security_mode") = Value
            End Set
        End Property

    End Class


End Namespace
