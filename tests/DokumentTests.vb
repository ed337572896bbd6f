Imports EDKB14WS.edokadb

''' <summary>
''' xUnit builds a new instance for each test, so this constructor gives every test an empty
''' dokument table from NewDatabase.
''' </summary>
Public Class DokumentTests

    Public Sub New()
        NewDatabase()
    End Sub

    <Fact>
    Public Sub Dokument_round_trip()
        Dim Dokument As New clsDokument With {.sDokumentid = "R1", .iStatusnr = 1, .sBemerkung = "neu", .bAktiv = True, .daErstelltam = New DateTime(2026, 1, 2, 3, 4, 5)}
        ' mitarbeiternr is left unset here, which is why the read back below expects it NULL.
        Assert.True(Dokument.Insert())

        Dim Read As New clsDokument With {.sDokumentid = "R1"}
        Assert.Equal(1, Read.SelectOne().Rows.Count)
        Assert.Equal(1, Read.iStatusnr.Value)
        Assert.Equal("neu", Read.sBemerkung.Value)
        Assert.True(Read.bAktiv.IsTrue)
        Assert.Equal(New DateTime(2026, 1, 2, 3, 4, 5), Read.daErstelltam.Value)
        Assert.True(Read.iMitarbeiternr.IsNull)

        Read.iStatusnr = 2
        Assert.True(Read.Update())
        ' Reads through SelectAll, apart from the Read object, so the check sees the stored
        ' statusnr 2, and that Update left mitarbeiternr NULL.
        Dim Row As DataRow = Read.SelectAll().Select("dokumentid = 'R1'")(0)
        Assert.Equal(2, Row("statusnr"))
        Assert.True(IsDBNull(Row("mitarbeiternr")))

        Assert.True(Read.Delete())
        Assert.Equal(0, New clsDokument With {.sDokumentid = "R1"}.SelectOne().Rows.Count)
    End Sub

    <Fact>
    Public Sub Unknown_id_selects_no_row_and_updates_nothing()
        Dim Dokument As New clsDokument With {.sDokumentid = "unbekannt", .iStatusnr = 1}
        Assert.Equal(0, Dokument.SelectOne().Rows.Count)
        ' ModMain.Update_Dokument relies on the empty SelectOne; the test also expects Update to
        ' return False for the missing row rather than throw.
        Assert.False(Dokument.Update())
    End Sub

End Class
