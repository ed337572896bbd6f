Imports System.Reflection

Public Class ServiceTests

    ''' <summary>
    ''' Runs OnStart as the service host does; returns whether it enabled the timer, which it then
    ''' stops, as OnStop does not.
    ''' </summary>
    Private Function Start() As Boolean
        Dim Service As New Service1
        ' OnStart is not public, so it is reached by reflection and given an empty argument array
        ' as the service host would pass.
        GetType(Service1).GetMethod("OnStart", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Service, New Object() {New String() {}})
        ' The timer comes back as Object, so Enabled below is read and set late bound.
        Dim Timer As Object = GetType(Service1).GetProperty("WatchTimer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Service, Nothing)
        Start = Timer.Enabled
        Timer.Enabled = False
    End Function

    <Fact>
    Public Sub OnStart_watches_the_folder_and_enables_the_timer()
        Dim Folder As String = NewFolder()
        SetSetting("Timer_Interval", "3600000")
        Assert.True(Start())
        ' The debug log must name the watched in folder that NewFolder set.
        Assert.Contains("Filewatch Event-Handler initialisiert: " & Path.Combine(Folder, "in"), File.ReadAllText(Path.Combine(Folder, "debug.log")))
    End Sub

    <Fact>
    Public Sub OnStart_logs_a_missing_folder()
        Dim Folder As String = NewFolder()
        ' Points the watch at a folder that does not exist, to see OnStart survive it.
        SetSetting("Watch_Directory", Path.Combine(Folder, "missing"))
        Assert.True(Start())
        ' The folder error goes to the NOK log, the timer is still enabled, and no debug line is
        ' written.
        Assert.Contains("Init Filewacher: ", File.ReadAllText(Path.Combine(Folder, "nok.log")))
        Assert.False(File.Exists(Path.Combine(Folder, "debug.log")))
    End Sub

    <Fact>
    Public Sub In_Runtime_is_true_only_inside_the_window()
        SetSetting("Runtime_Start", "00:00")
        SetSetting("Runtime_End", "23:59")
        ' Zero-padded HH:mm strings compare in time order, so 00:00 to 23:59 holds every minute of
        ' the day.
        Assert.True(Globals.In_Runtime())
        ' A window of the half of the day that now is not in.
        SetSetting("Runtime_Start", If(Now.Hour < 12, "12:00", "00:00"))
        ' With the other half of the day as window, at 09:15 the check "09:15" >= "12:00" fails,
        ' and at 15:40 "15:40" <= "11:59" fails.
        SetSetting("Runtime_End", If(Now.Hour < 12, "23:59", "11:59"))
        Assert.False(Globals.In_Runtime())
    End Sub

    <Fact>
    Public Sub Writelog_writes_each_type_to_its_own_file()
        Dim Folder As String = NewFolder()
        Globals.LogEntry.Writelog(Log.Logtype.OK, "eins")
        Globals.LogEntry.Writelog(Log.Logtype.NOK, "zwei")
        Globals.LogEntry.Writelog(Log.Logtype.Debug, "drei")
        ' Writelog puts the timestamp, a space and then the text, and TrimEnd drops the newline,
        ' so each file must end in its own word.
        Assert.EndsWith(" eins", File.ReadAllText(Path.Combine(Folder, "ok.log")).TrimEnd())
        Assert.EndsWith(" zwei", File.ReadAllText(Path.Combine(Folder, "nok.log")).TrimEnd())
        Assert.EndsWith(" drei", File.ReadAllText(Path.Combine(Folder, "debug.log")).TrimEnd())
    End Sub

End Class
