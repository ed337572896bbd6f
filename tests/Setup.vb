Imports System.Configuration
Imports System.Data.Common
Imports System.Reflection

' The tests share the config, the database and Globals.LogEntry, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests run on the shipped App.config; these helpers change its settings for a test, and
''' create the database of its connection string from dokument.sql.
''' </summary>
Module Setup

    ''' <summary>Creates the database of the connection string anew, empty, from dokument.sql.</summary>
    Sub NewDatabase()
        Directory.CreateDirectory("run")
        File.Delete("run/edoka.db")
        Using Connection As DbConnection = New edokadb.clsDokument().Connect()
            Dim Schema As DbCommand = Connection.CreateCommand()
            Schema.CommandText = File.ReadAllText("dokument.sql")
            Schema.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Changes a setting of the config the program has loaded. Mono neither reloads a saved config
    ''' nor lets the settings it hands out be changed, so this goes to the config it holds.
    ''' </summary>
    Sub SetSetting(ByVal Name As String, ByVal Value As String)
        Dim ConfigSystem As Object = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim Config As Configuration = ConfigSystem.GetType().GetProperty("Configuration", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ConfigSystem, Nothing)
        Config.AppSettings.Settings(Name).Value = Value
    End Sub

    ''' <summary>
    ''' Points Watch_Directory (in), Done_Directory (done) and the log files at a new folder, sets
    ''' Globals.LogEntry over them and returns the folder.
    ''' </summary>
    Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        For Each Name As String In New String() {"in", "done"}
            Directory.CreateDirectory(Path.Combine(Folder, Name))
        Next
        SetSetting("Watch_Directory", Path.Combine(Folder, "in"))
        SetSetting("Done_Directory", Path.Combine(Folder, "done"))
        SetSetting("LogFileOK", Path.Combine(Folder, "ok.log"))
        SetSetting("LogFileNOK", Path.Combine(Folder, "nok.log"))
        SetSetting("LogFileDebug", Path.Combine(Folder, "debug.log"))
        Globals.LogEntry = New Log(Path.Combine(Folder, "ok.log"), Path.Combine(Folder, "nok.log"), Path.Combine(Folder, "debug.log"))
        Return Folder
    End Function

End Module
