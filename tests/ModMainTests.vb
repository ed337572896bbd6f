Imports EDKB14WS.edokadb

''' <summary>
''' Each test gets a fresh database and, through NewFolder, its own in, done and log files, so a log
''' holds only the lines of that test.
''' </summary>
Public Class ModMainTests

    Public Sub New()
        NewDatabase()
    End Sub

    Private Sub Insert(ByVal Dokumentid As String)
        ' statusnr 1 and bemerkung "alt" are the baseline that the DSR values must replace or
        ' leave alone.
        Assert.True(New clsDokument With {.sDokumentid = Dokumentid, .iStatusnr = 1, .sBemerkung = "alt"}.Insert())
    End Sub

    Private Function Dsr(ByVal Dokumente As String) As String
        ' Main reads this with DataSet.ReadXml, which turns each dokument element into one row of
        ' the table "dokument".
        Return "<?xml version=""1.0""?><dsr>" & Dokumente & "</dsr>"
    End Function

    <Fact>
    Public Sub Main_applies_each_document_and_moves_the_file()
        Dim Folder As String = NewFolder()
        Insert("M1")
        Insert("M2")
        ' M1 has an empty bemerkung and M2 none, so M2's row holds DBNull there: Update_Dokument
        ' sets NULL for M1 but skips the column for M2.
        File.WriteAllText(Path.Combine(Folder, "in", "dsr.xml"), Dsr(
            "<dokument><dokumentid>M1</dokumentid><statusnr>5</statusnr><bemerkung></bemerkung>" &
            "<ausgangsarchiviert>true</ausgangsarchiviert><datum_ausgangsarchivierung>2026-12-15T10:30:00</datum_ausgangsarchivierung></dokument>" &
            "<dokument><dokumentid>M2</dokumentid><statusnr>7</statusnr></dokument>"))

        ModMain.Main()

        Dim M1 As New clsDokument With {.sDokumentid = "M1"}
        M1.SelectOne()
        Assert.Equal(5, M1.iStatusnr.Value)
        ' The empty element arrives as "" and is turned into DBNull.Value, so the stored value
        ' must be NULL and not an empty string.
        Assert.True(M1.sBemerkung.IsNull)
        Assert.True(M1.bAusgangsarchiviert.IsTrue)
        Assert.Equal(New DateTime(2026, 12, 15, 10, 30, 0), M1.daDatum_ausgangsarchivierung.Value)
        Dim M2 As New clsDokument With {.sDokumentid = "M2"}
        M2.SelectOne()
        Assert.Equal(7, M2.iStatusnr.Value)
        ' M2 had no bemerkung element, so the inserted "alt" must survive.
        Assert.Equal("alt", M2.sBemerkung.Value)

        Dim OK As String = File.ReadAllText(Path.Combine(Folder, "ok.log"))
        ' The logged path is the one in the in folder, because the OK line is written before the
        ' file is moved.
        Assert.Contains("Dokument M1 aktualisiert: " & Path.Combine(Folder, "in", "dsr.xml"), OK)
        Assert.Contains("Dokument M2 aktualisiert: ", OK)
        Assert.False(File.Exists(Path.Combine(Folder, "in", "dsr.xml")))
        ' The file leaves the watched folder, so a later run does not apply it again.
        Assert.True(File.Exists(Path.Combine(Folder, "done", "dsr.xml")))
    End Sub

    <Fact>
    Public Sub Main_logs_unknown_ids_and_bad_values_and_goes_on()
        Dim Folder As String = NewFolder()
        Insert("M3")
        Insert("M4")
        ' U9 has no row, M3 has a statusnr that is not a number, and M4 is valid; the errors of
        ' one dokument must not stop the next.
        File.WriteAllText(Path.Combine(Folder, "in", "dsr.xml"), Dsr(
            "<dokument><dokumentid>U9</dokumentid><statusnr>5</statusnr></dokument>" &
            "<dokument><dokumentid>M3</dokumentid><statusnr>abc</statusnr></dokument>" &
            "<dokument><dokumentid>M4</dokumentid><statusnr>5</statusnr></dokument>"))

        ModMain.Main()

        Dim NOK As String = File.ReadAllText(Path.Combine(Folder, "nok.log"))
        ' An unknown id logs "nicht gefunden" and returns before any column is set.
        Assert.Contains("Dokument U9 nicht gefunden: ", NOK)
        ' The failure for M3 is caught inside Update_Dokument and logged as id, path and message,
        ' so the loop goes on to M4.
        Assert.Contains("Dokument M3, ", NOK)
        Dim M4 As New clsDokument With {.sDokumentid = "M4"}
        M4.SelectOne()
        Assert.Equal(5, M4.iStatusnr.Value)
    End Sub

    <Fact>
    Public Sub Main_logs_a_broken_file_and_goes_on()
        Dim Folder As String = NewFolder()
        Insert("M5")
        ' a.xml is cut off mid-element, so ReadXml throws and Main logs the path with the message.
        File.WriteAllText(Path.Combine(Folder, "in", "a.xml"), "<dsr><dokument><dokumentid>M5</dok")
        File.WriteAllText(Path.Combine(Folder, "in", "b.xml"), Dsr("<dokument><dokumentid>M5</dokumentid><statusnr>5</statusnr></dokument>"))

        ModMain.Main()

        Assert.Contains(Path.Combine(Folder, "in", "a.xml") & ": ", File.ReadAllText(Path.Combine(Folder, "nok.log")))
        Dim M5 As New clsDokument With {.sDokumentid = "M5"}
        M5.SelectOne()
        Assert.Equal(5, M5.iStatusnr.Value)
        ' Both files end in done, the broken one too, because File.Move stands after the Try and
        ' runs whatever the outcome.
        Assert.Equal(2, Directory.GetFiles(Path.Combine(Folder, "done")).Length)
    End Sub

End Class
