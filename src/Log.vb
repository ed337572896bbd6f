Imports System.IO

''' <summary>
''' Writes one line, date and time first, to the log file of its type.
''' </summary>
Public Class Log

    Public Enum Logtype
        OK
        NOK
        Debug
    End Enum

    ' One file a Logtype, in the order of its values.
    Dim LogFiles() As String

    Public Sub New(ByVal LogFileOK As String, ByVal LogFileNOK As String, ByVal LogFileDebug As String)
        LogFiles = New String() {LogFileOK, LogFileNOK, LogFileDebug}
    End Sub

    Public Sub Writelog(ByVal Type As Logtype, ByVal Text As String)
        File.AppendAllText(LogFiles(Type), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & Text & Environment.NewLine)
    End Sub

End Class
