' Reads print headers and default texts from the archive's file table. Each function builds a
' lookup key from its arguments and passes it, with a record kind ("INT", "NDN" or "TXT"), to
' archivioDB.Table_File_Get. It then reads the valore field of the records returned. Failures go
' to ExceptionMessage and end in empty strings rather than a rethrown exception.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module FunzioniStampa

    ''' <summary>
    ''' Builds a three-line header for a print type. Slot n of the result holds the valore of the
    ''' record whose riga is n, and rows outside 1 to 3 are ignored.
    ''' </summary>
    Friend Function GetIntestazione(ByVal tipo As TipoStampa) As String()
        Dim intestazione As String = ""
        Dim lista_file As List(Of Record_File)
        Dim elementi As String()
        Dim record As Record_File
        Dim app() As String

        Try
            ' The array is pre-filled with empty strings so that unmapped types and missing rows
            ' give blanks, not Nothing.
            ReDim app(2)
            app(0) = ""
            app(1) = ""
            app(2) = ""

            ' Several types share a header id: lav_certificato, elencoGiudizi and elencoMansioni
            ' all read header "1".
            Select Case tipo
                Case TipoStampa.lav_certificato
                    intestazione = "1"
                Case TipoStampa.lav_librettoSanitario
                    intestazione = "2"
                Case TipoStampa.lav_DOSP
                    intestazione = "3"
                Case TipoStampa.lav_visita
                    intestazione = "4"
                Case TipoStampa.lav_esame
                    intestazione = "11"
                Case TipoStampa.lav_vaccinazione
                    intestazione = "13"

                Case TipoStampa.lav_cartellaSanitariaOld, TipoStampa.lav_cartellaSanitariaNew
                    intestazione = "10"
                Case TipoStampa.ditta_relazione
                    intestazione = "6"
                Case TipoStampa.ditta_sopralluogo
                    intestazione = "5"
                Case TipoStampa.ditta_registroEsposti_Elenco
                    intestazione = "8"
                Case TipoStampa.elenco
                    intestazione = "12"
                Case TipoStampa.questionario
                    intestazione = "9"
                Case TipoStampa.elencoGiudizi
                    intestazione = "1"
                Case TipoStampa.elencoMansioni
                    intestazione = "1"
                Case TipoStampa.programmazione
                    intestazione = "7"
                Case TipoStampa.lav_diario
                    ' The diary reads no stored header. Its translated title, upper-cased, fills
                    ' the first line and the other two stay empty.
                    app(0) = systemDB.get_VociLingua(9999, "Diario assistenziale").ToUpper
                    Return app
                Case Else
                    Return app
            End Select

            lista_file = archivioDB.Table_File_Get(intestazione, "INT", -99, "@@@@@", "@@@@@")

            ' If two records carry the same riga, the later one in the list wins.
            For Each record In lista_file
                Select Case record.riga
                    Case 1
                        app(0) = record.valore
                    Case 2
                        app(1) = record.valore
                    Case 3
                        app(2) = record.valore
                End Select
            Next

            Return app
        Catch ex As Exception
            ExceptionMessage(ex)
            ' Reallocated so that a partly filled array from a failed read is not returned.
            ReDim app(2)
            app(0) = ""
            app(1) = ""
            app(2) = ""
            Return app
        End Try

    End Function

    ''' <summary>
    ''' Returns the valore of the first NDN record for this file type and number. When there is no
    ''' record or the value is empty, it falls back to the translated "nella norma" text. On error
    ''' it returns an empty string, not the fallback.
    ''' </summary>
    Private Function GetDefaultNDN(ByVal tipoFile As String, ByVal numFile As Integer) As String
        Dim lista As List(Of Record_File)
        Dim desc As String = ""
        Dim rec As Record_File
        Try
            lista = archivioDB.Table_File_Get("", "NDN", -99, tipoFile, numFile.ToString)
            If lista.Count > 0 Then
                rec = lista(0)
                desc = rec.valore
            End If
            If desc = "" Then
                desc = systemDB.get_VociLingua(2040, "nella norma")
            End If
            Return desc
        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try
    End Function

    Private Function GetDefaultTXT(ByVal tipoTesto As String) As String
        'restituisce relazione o commento
        Dim lista As List(Of Record_File)
        Dim desc As String = ""
        Dim rec As Record_File
        Dim idObj As String = ""
        Try
            ' Matching is case-insensitive, so "commento" selects COMMENTO. Any other text returns
            ' empty without querying.
            Select Case tipoTesto.ToUpper
                Case "RELAZIONE"
                    idObj = "RELAZIONE"
                Case "COMMENTO"
                    idObj = "COMMENTO"
                Case Else
                    Return ""
            End Select
            lista = archivioDB.Table_File_Get(idObj, "TXT", -99, "@@@@@", "@@@@@")
            ' Unlike GetDefaultNDN, there is no fallback text, so a missing record gives an empty
            ' string.
            If lista.Count > 0 Then
                rec = lista(0)
                desc = rec.valore
            End If
            Return desc
        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try
    End Function

End Module
