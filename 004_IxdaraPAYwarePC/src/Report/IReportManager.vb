#Region " Imports statements "
Imports Ixdara.PAYwarePC.Server
#End Region

Namespace Report

#Region " Enumerations "

    ''' <summary>
    ''' Report output formats; XML is zero and so the default.
    ''' </summary>
    Public Enum FileType
        XML
        XLS
        PDF
    End Enum

    ''' <summary>
    ''' Success is zero, so a default ResultStatus reads as Success.
    ''' </summary>
    Public Enum ResultStatus
        Success
        Failure
    End Enum

#End Region
    Public Interface IReportManager
        Function GetReportList() As ReportItem()
        Function GetReport(ByVal reportId As Integer) As ReportDefinition
        ''' <summary>
        ''' The only member that takes a user id, password and client id along with the report id
        ''' and its parameters; the data comes back as a DataSet.
        ''' </summary>
        Function GetReportData(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, ByVal ReportParameters() As ReportParameter) As System.Data.DataSet
        Function StoreReport(ByVal reportId As Integer, ByVal ReportParameters() As ReportParameter) As ReportRequestResult
        ''' <summary>
        ''' Returns the new ReportItem and reports the outcome through the ByRef
        ''' ReportRequestResult.
        ''' </summary>
        Function CreateReport(ByVal reportId As Integer, ByVal reportName As String, ByVal reportDesc As String, ByVal ReportParameters() As ReportParameter, ByRef reportRequestResult As ReportRequestResult) As ReportItem
        Function DeleteReport(ByVal reportId As Integer) As ReportRequestResult
        Function GetReportCommand(ByVal reportId As Integer) As ReportCommand

        Sub Init()
        Sub Shutdown()

    End Interface
End Namespace
