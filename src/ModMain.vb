Imports System.Configuration
Imports System.IO
Imports EDKB14WS.edokadb

''' <summary>
''' The DSR batch: applies each DSR file of the watched folder to the dokument table, then moves
''' the file into Done_Directory.
''' </summary>
Module ModMain

    Public Sub Main()
        Dim Files() As String = Directory.GetFiles(ConfigurationManager.AppSettings("Watch_Directory"), "*.xml")
        Globals.LogEntry.Writelog(Log.Logtype.Debug, "DSR-Verarbeitung Start: " & Files.Length & " Dateien")
        For Each DSRFile As String In Files
            Try
                Dim DSR As New DataSet
                DSR.ReadXml(DSRFile)
                For Each Row As DataRow In DSR.Tables("dokument").Rows
                    Update_Dokument(Row, DSRFile)
                Next
            Catch ex As Exception
                Globals.LogEntry.Writelog(Log.Logtype.NOK, DSRFile & ": " & ex.Message)
            End Try
            File.Move(DSRFile, Path.Combine(ConfigurationManager.AppSettings("Done_Directory"), Path.GetFileName(DSRFile)))
        Next
        Globals.LogEntry.Writelog(Log.Logtype.Debug, "DSR-Verarbeitung Ende: " & Files.Length & " Dateien")
    End Sub

    ''' <summary>
    ''' Sets the values of one dokument element onto its row; an empty element sets NULL, a missing
    ''' one leaves the column as it is.
    ''' </summary>
    Private Sub Update_Dokument(ByVal Row As DataRow, ByVal DSRFile As String)
        Dim Dokumentid As String = Row("dokumentid").ToString()
        Try
            Dim Dokument As New clsDokument
            Dokument.sDokumentid = Dokumentid
            If Dokument.SelectOne().Rows.Count = 0 Then
                Globals.LogEntry.Writelog(Log.Logtype.NOK, "Dokument " & Dokumentid & " nicht gefunden: " & DSRFile)
                Return
            End If
            Dim Columns As Dictionary(Of String, Reflection.PropertyInfo) = Dokument.Columns
            For Each Column As DataColumn In Row.Table.Columns
                If Columns.ContainsKey(Column.ColumnName) AndAlso Not IsDBNull(Row(Column)) Then
                    Dokument.SetColumn(Columns(Column.ColumnName), If(Row(Column) = "", DBNull.Value, Row(Column)))
                End If
            Next
            Dokument.Update()
            Globals.LogEntry.Writelog(Log.Logtype.OK, "Dokument " & Dokumentid & " aktualisiert: " & DSRFile)
        Catch ex As Exception
            Globals.LogEntry.Writelog(Log.Logtype.NOK, "Dokument " & Dokumentid & ", " & DSRFile & ": " & ex.Message)
        End Try
    End Sub

End Module
