' Changes an archive's password and owner, saves parameter values, and looks up a service tariff,
' all through the shared _db connection. CambiaPwdArchivio checks the caller against the cached
' _pwdOwner and _password, rewrites the archive record inside a transaction, and refreshes those
' cached fields only after the commit succeeds. ParamSave picks insert, update or delete on
' a_Parametri from the value and whether a row already exists. GetTariffaPrestazione filters
' tariffs by the current _indiceArchivio and reads the first row. Errors go through
' ExceptionMessage and are signalled by -1 or 0.
Imports LR

Partial Public Class DbArchivio

    ''' <summary>
    ''' Returns the result of Table_Archivi_Update on success, or -1 on any refused check or error;
    ''' a refused check shows a message and writes nothing.
    ''' </summary>
    Public Function CambiaPwdArchivio(ByVal userID As String, _
                                      ByVal oldPwd As String, ByVal newPwd As String) As Int32
        Dim rec As New Record_Archivi
        Dim aggiorna As Boolean = False
        Dim codice As Int32 = -1
        Dim nuovoCodice As String
        Dim nuovoOwner As String

        Try
            '----------------------------------------------
            '   In alcuni databases il cambiamento  
            '   della password solo da parte di alcuni
            '   utenti specifici
            '----------------------------------------------
            If _pwdOwner <> "" Then
                If userID <> _pwdOwner Then
                    Messaggio(TipoMsg.Exclamation, _
                                systemDB.VociLingua(9999, "Utente non autorizzato"))
                    Return -1
                End If
            End If

            ' With no stored password the old one must be empty; otherwise it must be non-empty
            ' and Encrypt of its uppercased form with "+" must equal _password, so the comparison
            ' ignores letter case.
            If _password = "" Then
                '-------------------------------------------
                '   Password assente (non cambiata nel
                '   database. La verifico qua
                '--------------------------------------------
                If oldPwd <> "" Then
                    Messaggio(TipoMsg.Exclamation, _
                                systemDB.VociLingua(12, "Password errata"))
                    Return -1
                End If
            Else
                If oldPwd = "" Then
                    Messaggio(TipoMsg.Exclamation, _
                                systemDB.VociLingua(12, "Password errata"))
                    Return -1
                End If

                If Encrypt(oldPwd.ToUpper, "+") <> _password Then
                    Messaggio(TipoMsg.Exclamation, _
                                systemDB.VociLingua(12, "Password errata"))
                    Return -1
                End If

            End If

            '----------------------------------------------
            '   Verifiche formali per la nuova password
            '-----------------------------------------------
            If newPwd <> "" Then
                ' An empty new password skips this check and means removing both password and
                ' owner. For example, "abc123" (6 characters) is rejected, while "abcd1234" is
                ' accepted.
                If newPwd.Length < 8 Then
                    Messaggio(TipoMsg.Info, _
                                systemDB.VociLingua(5274, "La password deve essere lunga almeno 8 caratteri"))
                    Return -1
                End If
            End If

            If newPwd <> "" Then
                ' The new value is uppercased before Encrypt, matching how the old password is
                ' checked above.
                nuovoCodice = Encrypt(newPwd.ToUpper, "+")
                nuovoOwner = userID
            Else
                nuovoCodice = ""
                nuovoOwner = ""
            End If

            _db.TransBegin(False)
            ' aggiorna records that a transaction is open, so the Catch block rolls back only once
            ' TransBegin has run.
            aggiorna = True
            rec = Table_Archivi_Get(_indiceArchivio, True)

            If nuovoCodice <> "" Then
                rec.password = nuovoCodice
            Else
                ' When clearing, the record gets a fixed five-character filler rather than an
                ' empty string, while the cached _password and _pwdOwner become "" after the
                ' commit.
                rec.password = Chr(&H40) & _
                                    Chr(&H40) & _
                                    Chr(&H40) & _
                                    Chr(&H40) & _
                                    Chr(&H40)

            End If

            If nuovoOwner <> "" Then
                rec.owner = nuovoOwner
            Else
                rec.owner = Chr(&H40) & _
                                    Chr(&H40) & _
                                    Chr(&H40) & _
                                    Chr(&H40) & _
                                    Chr(&H40)

            End If

            codice = Table_Archivi_Update(rec, False)

            ' A negative update result rolls back and returns -1, and the cached password and
            ' owner keep their old values.
            If codice < 0 Then
                _db.TransRollBack()
                aggiorna = False
                Return -1
            End If

            _db.TransCommit()
            aggiorna = False
            ' The cached fields change only after the commit, so they stay in step with the stored
            ' record.
            _password = nuovoCodice
            _pwdOwner = nuovoOwner
            Return codice

        Catch ex As Exception
            ExceptionMessage(ex)
            If aggiorna = True Then
                _db.TransRollBack()
            End If

            Return -1
        End Try


    End Function

    ''' <summary>
    ''' Keeps one a_Parametri row per codice. Returns the EseguiComando result, or -1 on error.
    ''' </summary>
    Private Function ParamSave(ByVal codice As Int32, ByVal valore As String) As Int32
        Dim res As Int32
        Dim sqlSt As String
        Dim scalar As Object

        Try

            If valore <> "" Then
                '-------------------------------------------
                '   Ricerca del record
                '-------------------------------------------
                sqlSt = "SELECT Valore FROM a_Parametri WHERE Codice = " & codice.ToString

                scalar = _db.QueryScalar(sqlSt)
                ' A missing row, reported as Nothing or DBNull, leads to an INSERT with two
                ' positional values (code, then value), so the table's column order must match.
                If scalar Is DBNull.Value Or scalar Is Nothing Then
                    '-------------------------------------------
                    '   Inserimento
                    '-------------------------------------------
                    sqlSt = "INSERT INTO a_Parametri VALUES ("
                    sqlSt &= codice.ToString & ","
                    sqlSt &= " '" & TogliApici(valore) & "')"
                Else
                    '-------------------------------------------
                    '   Aggiornamento
                    '-------------------------------------------
                    sqlSt = "UPDATE a_Parametri SET"
                    sqlSt &= " Valore = '" & TogliApici(valore) & "'"
                    sqlSt &= " WHERE Codice = " & codice.ToString
                End If
            Else
                ' An empty valore deletes the row, and this runs even when no row exists.
                sqlSt = "DELETE FROM a_Parametri WHERE Codice = " & codice.ToString
            End If

            res = _db.EseguiComando(sqlSt)

            Return res

        Catch ex As Exception
            Call ExceptionMessage(ex)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns the first matching Tariffa as a Single. It returns 0 both when nothing matches and
    ''' on error, so callers cannot tell the two apart.
    ''' </summary>
    Friend Function GetTariffaPrestazione(ByVal prestazione As String, _
                                          Optional ByVal tipo As String = "", _
                                          Optional ByVal anno As Int32 = 0, _
                                          Optional ByVal codiceDitta As Int32 = 0) As Single
        Dim cursore As cursore = Nothing
        Dim tariffa As Single = 0
        Dim sqlSt As String

        Try
            sqlSt = "SELECT Tariffa FROM a_Tariffe"
            sqlSt &= " WHERE Archivio = " & _indiceArchivio.ToString
            If tipo <> "" Then
                sqlSt &= " AND Tipo = '" & TogliApici(tipo) & "'"
            End If

            sqlSt &= " AND Prestazione = '" & TogliApici(prestazione) & "'"
            ' With modulo_1 enabled, rows for the given company and year and generic rows with 0
            ' both qualify. The descending sort puts specific rows first. For example, with
            ' codiceDitta 5, a row (Ditta 5, Anno 0) sorts before (Ditta 0, Anno 0) and wins.
            If VersioniCustom.CustPermesso("modulo_1") = True Then
                sqlSt &= " AND (Ditta = " & codiceDitta.ToString & " OR Ditta = " & "0" & ")"
                sqlSt &= " AND (Anno = " & anno.ToString & " OR Anno = " & "0" & ")"

                sqlSt &= " ORDER BY Ditta DESC, Anno DESC"
            Else
                ' Without that permission only the generic rows qualify, and codiceDitta and anno
                ' are ignored.
                sqlSt &= " AND Ditta = " & "0"
                sqlSt &= " AND Anno = " & "0"
            End If

            cursore = _db.Query(sqlSt)
            If cursore.Eof = False Then
                tariffa = CSng(cursore.Campi("Tariffa").Valore)
            End If

            cursore.Chiudi()
            Return tariffa

        Catch ex As Exception
            ExceptionMessage(ex)
            ' The cursor may still be open if the failure came after the query, so it is closed
            ' here as well.
            If cursore IsNot Nothing Then cursore.Chiudi()
            Return 0
        End Try

    End Function

End Class
