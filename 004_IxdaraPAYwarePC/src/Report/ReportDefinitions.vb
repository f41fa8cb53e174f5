' Declares plain data types that describe reports and carry them across a data contract boundary:
' a catalogue entry, its parameters, its data source, the rendered document and the outcome of a
' request. The classes hold no logic. ReportItem and ReportDefinition each carry an array of
' ReportParameter, and ReportDefinition pairs that array with a DataSource and a report file name.
' Only members marked DataMember take part in data contract serialization.
#Region " ReportDefinitions "
Imports System.Runtime.Serialization

Namespace Report
    ''' <summary>
    ''' A parameter's range is held as two strings, so typed values travel in text form.
    ''' ParameterOrder and QueryOrder are separate integers, so the two orderings are set
    ''' independently of each other.
    ''' </summary>
    <DataContract()> Public Class ReportParameter
        <DataMember()> Public Property Name() As String

        <DataMember()> Public Property ParameterOrder() As Integer

        <DataMember()> Public Property ParameterFromValue() As String

        <DataMember()> Public Property ParameterToValue() As String

        <DataMember()> Public Property ControlId() As Integer

        <DataMember()> Public Property QueryOrder() As Integer

        <DataMember()> Public Property ReportParamsNamesId() As Integer
    End Class

    <DataContract()> Public Class Report
        <DataMember()> Public Property ReportDocument() As String

    End Class

    <DataContract()> Public Class ReportRequestResult
        <DataMember()> Public Property Status() As ResultStatus

        <DataMember()> Public Property Reason() As String

    End Class


    ''' <summary>
    ''' Hold Report Definition Information
    ''' </summary>
    Public Class ReportDefinition
        ''' <summary>
        ''' Data Source of Report
        ''' </summary>
        Public Property DataSource() As DataSource

        ''' <summary>
        ''' Report Parameter names
        ''' </summary>
        Public Property ReportParameter() As ReportParameter()

        ''' <summary>
        ''' Report file
        ''' </summary>
        Public Property Report() As String

        ''' <summary>
        ''' Reporting name
        ''' </summary>
        Public Property ReportName() As String

    End Class

    ''' <summary>
    ''' BusinessType keeps an explicit backing field instead of an auto property. That field has no
    ''' DataMember, so on the wire the value travels only under the property's name.
    ''' </summary>
    <DataContract()> Public Class ReportItem
        <DataMember()> Public Property ReportName() As String

        <DataMember()> Public Property ReportId() As Integer

        <DataMember()> Public Property ReportCategoryName() As String

        <DataMember()> Public Property ReportDescription() As String

        <DataMember()> Public Property PaymentType() As String

        <DataMember()> Public Property AllowOverride() As Boolean
        Private _businessType As String
        <DataMember()> Public Property BusinessType() As String
            Get
                Return _businessType
            End Get
            Set(ByVal value As String)
                _businessType = value
            End Set
        End Property
        <DataMember()> Public Property ReportParameters() As ReportParameter()

    End Class

    ''' <summary>
    ''' Both a FetchXml and a Sql string are held here, and nothing in these types chooses between
    ''' them, so callers must decide which one applies.
    ''' </summary>
    <DataContract()> Public Class DataSource
        <DataMember()> Public Property Source() As String

        <DataMember()> Public Property InternalName() As String

        <DataMember()> Public Property Name() As String

        <DataMember()> Public Property Desc() As String

        <DataMember()> Public Property FetchXml() As String

        <DataMember()> Public Property Sql() As String

    End Class
End Namespace
#End Region
