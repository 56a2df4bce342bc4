' Fills the form's exam grid from the _elencoEsami array. It builds a three-column DataTable, adds
' non-obsolete exams first and then questionnaires, and binds the table to DataGrid_9_Esami. The
' column headers are then localized through systemDB. Any exception is reported through
' FunzioniGen.ExceptionMessage and is not rethrown.
Imports Apsed2000_NE.FunzioniCRM

Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

#Region "Funzioni dell'evento Form"


#Region "Gestione Dati griglia"

  ''' <summary>
    '''  Carica gli esami eseguiti
  ''' </summary>
    Private Sub CaricaGriglia()
        Dim newTable As New System.Data.DataTable
        Dim Riga As DataRow
        Dim Nome As String

        Try
            'Struttura griglia
            newTable.Columns.Add("Codice", Type.GetType("System.Int32"))
            newTable.Columns.Add("Descrizione", Type.GetType("System.String"))
            newTable.Columns.Add("Stato", Type.GetType("System.String"))

            ' Two passes fix the row order: pass 1 adds type "E" entries with the localized
            ' "Esame" prefix, and pass 2 adds type "Q" entries with the "Questionario" prefix.
            For k As Int32 = 1 To 2
                Nome = systemDB.VociLingua(systemDB.LinguaCorrenteIndice, 9999, "Esame")
                If k = 2 Then
                    Nome = systemDB.VociLingua(systemDB.LinguaCorrenteIndice, 9999, "Questionario")
                End If
                ' Indexes 0 to 22 are read, so _elencoEsami needs at least 23 entries, otherwise
                ' the exception handler ends loading.
                For i As Int32 = 0 To 22
                    If Not _elencoEsami(i).obsoleto Then
                        If (k = 1 And _elencoEsami(i).tipo = "E") Or (k = 2 And _elencoEsami(i).tipo = "Q") Then
                            Riga = newTable.NewRow
                            ' Codice is one-based, so the entry at index 4 gets code 5; the column
                            ' is hidden later.
                            Riga("Codice") = i + 1
                            Riga("Descrizione") = Nome & " " & _elencoEsami(i).nome
                            ' A stato of -1 leaves the status blank, and any other value is looked
                            ' up in the localized "EsitoEsame" list.
                            If _elencoEsami(i).stato = -1 Then
                                Riga("Stato") = ""
                            Else
                                Riga("Stato") = systemDB.VociLinguaElenco(systemDB.LinguaCorrenteIndice, "EsitoEsame", _elencoEsami(i).stato)
                            End If
                            newTable.Rows.Add(Riga)
                        End If
                    End If
                Next
            Next
            DataGrid_9_Esami.DataSource = newTable

            ' Every column is made read-only, so the grid only displays the data.
            For i = 0 To DataGrid_9_Esami.Columns.Count - 1
                DataGrid_9_Esami.Columns(i).ReadOnly = True
            Next

            DataGrid_9_Esami.Columns("Descrizione").HeaderText = systemDB.VociLingua(systemDB.LinguaCorrenteIndice, 9999, "Esame\Questionario")
            DataGrid_9_Esami.Columns("Stato").HeaderText = systemDB.VociLingua(systemDB.LinguaCorrenteIndice, 9999, "Stato")

            DataGrid_9_Esami.Columns("Codice").Visible = False

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region

#End Region

End Class
