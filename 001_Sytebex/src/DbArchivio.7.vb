' Fills the ByRef company code, company description and job of a worker as of a date: it resolves
' a record code through the L_maxLav attribute, reads that row of a_Lav_AnamLav in the current
' archive, then takes the description from the D_nomeDittaReparto attribute.
Partial Public Class DbArchivio

    Friend Sub GetDittaMansione_Lav(ByVal codiceLav As Integer, ByVal data As Date, ByRef codiceDitta As Integer,
                                    ByRef descrDitta As String, ByRef mansione As String)
        ' *** 14/07/2015: ritorna codiceDitta, descrizione e mansione del LAVORATORE ***
        Dim codMaxLav As Integer = 0
        Dim codDitta As Integer = 0
        Dim ditta As String = ""
        Dim mans As String = ""

        Try
            ' The date #1/1/1900# skips every lookup, so the outputs come back as 0 and empty
            ' strings.
            If data <> #1/1/1900# Then
                codMaxLav = GetAttributo("L_maxLav", codiceLav, data, #1/1/1900#, "", 0)
            End If
            If codMaxLav > 0 Then
                Dim cursor As DataAccess.cursore
                Dim sql As String

                sql = "SELECT Ditta, DittaDescr, Mansione FROM a_Lav_AnamLav"
                sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                sql &= " AND Codice = " & codMaxLav.ToString
                cursor = _db.Query(sql)
                Try
                    ' Only the first matching row is read; NULL description or job fields stay
                    ' empty.
                    If Not cursor.Eof Then
                        codDitta = cursor.Campi("Ditta").Valore
                        If Not cursor.Campi("DittaDescr").IsNull Then ditta = cursor.Campi("DittaDescr").Valore.ToString
                        If Not cursor.Campi("Mansione").IsNull Then mans = cursor.Campi("Mansione").Valore.ToString
                    End If
                Finally
                    cursor.Chiudi()
                End Try

                ' Company codes 0 and -99 keep the DittaDescr read from the row.
                If codDitta <> 0 AndAlso codDitta <> -99 Then
                    ditta = GetAttributo("D_nomeDittaReparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            codiceDitta = 0
            descrDitta = ""
            mansione = ""
        Finally
            ' This runs on every path, including after the Catch, copying whatever the locals hold
            ' into the outputs.
            codiceDitta = codDitta
            descrDitta = ditta
            mansione = mans
        End Try

    End Sub

End Class
