Imports System.ServiceProcess
Imports System.Timers
Imports System.Configuration.ConfigurationSettings
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Service1
    Inherits System.ServiceProcess.ServiceBase

    'Für Microsoft Windows 2000 erforderlich.
    'Im Hinblick auf Komponenten von Microsoft Windows 2000 muss der Setup-Dienstmanager erstellt werden.
    Private components As System.ComponentModel.IContainer

    Dim Watch_Directory As String
    Dim FileWatch As New FileSystemWatcher
    Dim LogFileOK As String = ""
    Dim LogFileNOK As String = ""
    Dim LogFileDebug As String = ""


    Private WithEvents WatchTimer As New Timer
    Dim EventStopped As Boolean = False


    'Dispose überschreibt den Löschvorgang der Komponentenliste.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Der Haupteinstiegspunkt des Prozesses.
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' In einer einzigen Dienstdatei können mehrere NT-Dienste ausgeführt werden.
        ' Hinzufügen eines neuen Diensts zur Projektinstallation: Wechseln Sie in das Projekt, und fügen Sie 
        ' dem Procedure-Feld eine Instanz der neuen Dienstklasse hinzu.

        ServicesToRun = New System.ServiceProcess.ServiceBase () {New Service1}

        ' Run blocks until the service is stopped.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    ' Hinweis: Die folgende Procedure ist für den Component Designer erforderlich.
    ' Sie kann mit dem Component Designer geändert werden.
    ' Nicht mit dem Code-Editor ändern.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        'Service1
        Me.ServiceName = "EDKB14WS"

    End Sub


    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        Watch_Directory = AppSettings("Watch_Directory")
        LogFileOK = AppSettings("LogFileOK")
        LogFileNOK = AppSettings("LogFileNOK")
        LogFileDebug = AppSettings("LogFileDebug")
        Globals.LogEntry = New Log(LogFileOK, LogFileNOK, LogFileDebug)

        If Init_Filewatcher() Then Start_Watching()
        WriteToEventLog("EDKB14WS gestartet: " & Watch_Directory)

        WatchTimer.Interval = AppSettings("Timer_Interval")
        WatchTimer.Enabled = True
    End Sub

    Protected Overrides Sub OnStop()

    End Sub


    Private Function Init_Filewatcher() As Boolean

        Try
            FileWatch.Path = Watch_Directory
            FileWatch.IncludeSubdirectories = False

            ' Only .xml files directly in the watched folder are reported.
            FileWatch.Filter = "*.xml"

            Return True
        Catch ex As Exception
            ' A bad or missing directory throws when Path is set; it is logged and reported as
            ' False.
            Globals.LogEntry.Writelog(Log.Logtype.NOK, "Init Filewacher: " & ex.Message)
            Return False
        End Try
        
    End Function

    Private Function Start_Watching() As Boolean


        Try
            ' The handler is attached before raising is enabled, so no Created event is lost; each
            ' call adds one more handler.
            AddHandler FileWatch.Created, AddressOf OnFileEvent
            FileWatch.EnableRaisingEvents = True
            Globals.LogEntry.Writelog(Log.Logtype.Debug, "Filewatch Event-Handler initialisiert: " & Watch_Directory)
            Return True
        Catch ex As Exception
            Globals.LogEntry.Writelog(Log.Logtype.Debug, "Fehler bei der Event-Initialisierung " & ex.Message)
            Return False
        End Try

        
    End Function

    Private Sub OnFileEvent(ByVal source As Object, ByVal e As FileSystemEventArgs)

        If EventStopped Then
            Globals.LogEntry.Writelog(Log.Logtype.Debug, "Neue Datei " & e.FullPath)
            Globals.LogEntry.Writelog(Log.Logtype.Debug, "Event Stoped")
        End If

    End Sub

    Public Function WriteToEventLog(ByVal Entry As String, Optional ByVal AppName As String = "EDKB14WS", Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Information, Optional ByVal LogName As String = "EDKB14WS") As Boolean

        Dim objEventLog As New EventLog

        Try
            'Register the App as an Event Source
            If Not EventLog.SourceExists(AppName) Then

                ' Creating a source needs administrative rights, which the LocalSystem account
                ' has.
                EventLog.CreateEventSource(AppName, LogName)

            End If

            objEventLog.Source = AppName

            'WriteEntry is overloaded; this is one
            'of the simpler versions
            objEventLog.WriteEntry(Entry, EventType)

            Return True
        Catch Ex As Exception

            ' Any failure is returned as False rather than thrown.
            Return False

        Finally
            objEventLog.Dispose()
        End Try

    End Function

    Private Sub WatchTimer_Elap()


    End Sub


    Private Sub WatchTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles WatchTimer.Elapsed

        Globals.LogEntry.Writelog(Log.Logtype.Debug, "Timer Elapsed")
        If Globals.In_Runtime() = True Then
            ' The timer is switched off while the batch runs, so a long run cannot be started
            ' again by the next tick.
            WatchTimer.Enabled = False
            ModMain.Main()
        End If

        ' Switched back on after every tick, whether or not the processing window was open, so
        ' polling continues.
        WatchTimer.Enabled = True


    End Sub

End Class
