Imports Ixdara.PAYwarePC.Scheduler

Namespace SystemServices.Scheduler
''' <summary>
''' Exposes the scheduled tasks interface
''' </summary>
Public Interface IScheduledTask
    ''' <summary>
    ''' Parameters arrive as one string, and the outcome comes back as a Boolean.
    ''' </summary>
    Function Execute(ByVal parameters As String) As Boolean
    Function GetWaitPeriod() As Integer
End Interface
End Namespace
