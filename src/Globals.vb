Imports System.Configuration

Module Globals

    Public LogEntry As Log

    ''' <summary>
    ''' True when the time of day lies inside the processing window Runtime_Start to Runtime_End
    ''' (HH:mm, both included).
    ''' </summary>
    Public Function In_Runtime() As Boolean
        Dim Time As String = Now.ToString("HH:mm")
        Return Time >= ConfigurationManager.AppSettings("Runtime_Start") AndAlso Time <= ConfigurationManager.AppSettings("Runtime_End")
    End Function

End Module
