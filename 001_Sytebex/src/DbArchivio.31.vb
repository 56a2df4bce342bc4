' Reads and writes visit rows of a_Lav_Visite and risk rows of a_Rischi, always filtered by the
' current archive index, using SQL text built by string concatenation and run through _db. The Get
' methods reset a record to its defaults and then overwrite a field only where the matching column
' of the returned row is not Null. On an exception they show a message and return a freshly reset
' record. The insert gets a new key, turns sentinel values (-99, "@@@@@", 1 Jan 1900) into Null,
' and then saves the visit's exam rows. The write methods can open a local transaction, committing
' on success and rolling back on failure, and they return -1 on any failure.
Imports LR

Partial Public Class DbArchivio

    ''' <summary>
    ''' Loads the visit with key codice in the current archive, plus its 23 exam slots. If no row
    ''' matches, the record is returned as reset according to flagDefault, and no exams are loaded
    ''' by this method.
    ''' </summary>
    Public Function Table_LavVisite_Get(ByVal codice As Integer, _
                                        ByVal flagDefault As Boolean) As Record_Lav_Visite
        Dim cursore As cursore
        Dim actRecord As Record_Lav_Visite
        Dim varSql As String

        Dim jj As Integer
        Dim altroU As Integer
        Dim altroI As Integer

        actRecord = New Record_Lav_Visite

        Try
            ' Resetting first means any column that is Null, or a lookup that finds no row, leaves
            ' the field at the default chosen by flagDefault.
            actRecord.Reset(flagDefault)

            varSql = "SELECT * FROM a_Lav_Visite"
            varSql = varSql & " WHERE Archivio = " & _indiceArchivio.ToString
            varSql = varSql & " AND Codice = " & codice.ToString
            ' Both filter values are integers rendered with ToString, so they are concatenated
            ' without quotes.
            cursore = _db.Query(varSql)
            ' Only the row under the cursor is read, and the cursor is never advanced, so if
            ' several rows matched, the later ones would be ignored.
            If Not cursore.Eof Then
                If Not cursore.Campi("Codice").IsNull Then actRecord.codice = CType(cursore.Campi("Codice").Valore, Int32)
                If Not cursore.Campi("Lavoratore").IsNull Then actRecord.codLav = CType(cursore.Campi("Lavoratore").Valore, Int32)
                If Not cursore.Campi("Data").IsNull Then actRecord.data = CType(cursore.Campi("Data").Valore, DateTime)
                If Not cursore.Campi("Tipo").IsNull Then actRecord.tipo = cursore.Campi("Tipo").Valore.ToString
                If Not cursore.Campi("Motivo").IsNull Then actRecord.motivo = cursore.Campi("Motivo").Valore.ToString
                If Not cursore.Campi("TipoRischio").IsNull Then actRecord.tipoRischio = CType(cursore.Campi("TipoRischio").Valore, Int16)
                ' Columns AltriRischi_1 to AltriRischi_5 map to 0-based slots. For example,
                ' AltriRischi_3 fills altriRischi(2).
                For jj = 1 To 5
                    If Not cursore.Campi("AltriRischi_" & jj.ToString).IsNull Then actRecord.altriRischi(jj - 1) = cursore.Campi("AltriRischi_" & jj.ToString).Valore.ToString
                Next
                If Not cursore.Campi("Peso").IsNull Then actRecord.peso = CType(cursore.Campi("Peso").Valore, Int32)
                If Not cursore.Campi("Altezza").IsNull Then actRecord.altezza = CType(cursore.Campi("Altezza").Valore, Int32)
                If Not cursore.Campi("PressMin").IsNull Then actRecord.pressMin = CType(cursore.Campi("PressMin").Valore, Int32)
                If Not cursore.Campi("PressMax").IsNull Then actRecord.pressMax = CType(cursore.Campi("PressMax").Valore, Int32)
                If Not cursore.Campi("FreqCard").IsNull Then actRecord.freqCard = CType(cursore.Campi("FreqCard").Valore, Int32)
                If Not cursore.Campi("Ipertensione").IsNull Then actRecord.ipertensione = cursore.Campi("Ipertensione").Valore.ToString
                If Not cursore.Campi("TerapiaIpertensione").IsNull Then actRecord.terapiaIpertensione = cursore.Campi("TerapiaIpertensione").Valore.ToString
                If Not cursore.Campi("Alvo").IsNull Then actRecord.alvo = cursore.Campi("Alvo").Valore.ToString
                If Not cursore.Campi("Diuresi").IsNull Then actRecord.diuresi = cursore.Campi("Diuresi").Valore.ToString
                If Not cursore.Campi("Insonnia").IsNull Then actRecord.insonnia = cursore.Campi("Insonnia").Valore.ToString
                If Not cursore.Campi("Ipnotici").IsNull Then actRecord.ipnotici = cursore.Campi("Ipnotici").Valore.ToString
                If Not cursore.Campi("Dieta").IsNull Then actRecord.dieta = cursore.Campi("Dieta").Valore.ToString
                If Not cursore.Campi("Caffe").IsNull Then actRecord.caffe = CType(cursore.Campi("Caffe").Valore, Int32)
                If Not cursore.Campi("Superalcol").IsNull Then actRecord.superalcol = cursore.Campi("Superalcol").Valore.ToString
                If Not cursore.Campi("Alcolici").IsNull Then actRecord.alcolici = cursore.Campi("Alcolici").Valore.ToString
                If Not cursore.Campi("Fumo").IsNull Then actRecord.fumo = cursore.Campi("Fumo").Valore.ToString
                If Not cursore.Campi("Fumo_NumSigG").IsNull Then actRecord.fumo_numSigG = CType(cursore.Campi("Fumo_NumSigG").Valore, Int32)
                If Not cursore.Campi("Fumo_Anni").IsNull Then actRecord.fumo_anni = CType(cursore.Campi("Fumo_Anni").Valore, Int32)
                If Not cursore.Campi("Fumo_AnniEx").IsNull Then actRecord.fumo_anniEx = CType(cursore.Campi("Fumo_AnniEx").Valore, Int32)
                ' Each of the 10 symptoms has three columns. For jj = 3, the columns Sintomo3,
                ' Sintomo3_Mesi and Sintomo3_Comp fill index 2 of sintomo, sintomo_mesi and
                ' sintomo_comp.
                For jj = 1 To 10
                    If Not cursore.Campi("Sintomo" & jj.ToString).IsNull Then actRecord.sintomo(jj - 1) = cursore.Campi("Sintomo" & jj.ToString).Valore.ToString
                    If Not cursore.Campi("Sintomo" & jj.ToString & "_Mesi").IsNull Then actRecord.sintomo_mesi(jj - 1) = CType(cursore.Campi("Sintomo" & jj.ToString & "_Mesi").Valore, Int32)
                    If Not cursore.Campi("Sintomo" & jj.ToString & "_Comp").IsNull Then actRecord.sintomo_comp(jj - 1) = cursore.Campi("Sintomo" & jj.ToString & "_Comp").Valore.ToString
                Next
                ' The RaccordoAnamn column feeds altriSintomi. Table_LavVisite_Insert writes
                ' altriSintomi as the very last value of its VALUES list, not next to the
                ' symptoms.
                If Not cursore.Campi("RaccordoAnamn").IsNull Then actRecord.altriSintomi = cursore.Campi("RaccordoAnamn").Valore.ToString
                ' Columns Ri_1 to Ri_20 fill ri(0) to ri(19).
                For jj = 1 To 20
                    If Not cursore.Campi("Ri_" & jj.ToString).IsNull Then actRecord.ri(jj - 1) = cursore.Campi("Ri_" & jj.ToString).Valore.ToString
                Next
                If Not cursore.Campi("Ri_data1").IsNull Then actRecord.ri_data1 = CType(cursore.Campi("Ri_data1").Valore, DateTime)
                If Not cursore.Campi("Ri_data2").IsNull Then actRecord.ri_data2 = CType(cursore.Campi("Ri_data2").Valore, DateTime)
                If Not cursore.Campi("Consigli").IsNull Then actRecord.consigli = cursore.Campi("Consigli").Valore.ToString
                If Not cursore.Campi("Conclusioni").IsNull Then actRecord.conclusioni = cursore.Campi("Conclusioni").Valore.ToString
                If Not cursore.Campi("Note").IsNull Then actRecord.note = cursore.Campi("Note").Valore.ToString
                If Not cursore.Campi("Commenti").IsNull Then actRecord.commenti = cursore.Campi("Commenti").Valore.ToString
                If Not cursore.Campi("Attivo").IsNull Then actRecord.attivo = cursore.Campi("Attivo").Valore.ToString
                If Not cursore.Campi("LastMod_Data").IsNull Then actRecord.mod_data = CType(cursore.Campi("LastMod_Data").Valore, DateTime)
                If Not cursore.Campi("LastMod_User").IsNull Then actRecord.mod_user = cursore.Campi("LastMod_User").Valore.ToString

                ' Exam numbers passed to Table_VisiteEsami_Get run from 1 to 23, but they are
                ' stored at indexes 0 to 22. Each slot is loaded with its own call, using the same
                ' visit key and flagDefault.
                For altroU = 0 To 22
                    actRecord.elencoEsami(altroU) = Table_VisiteEsami_Get(codice, altroU + 1, flagDefault)
                Next
            End If
            cursore.Chiudi()

            Return actRecord

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' After a failure the record is reset again, so partly filled fields are not returned.
            ' The caller sees the same defaults as for a missing row; only the displayed message
            ' shows that something failed.
            actRecord.Reset(flagDefault)
            Return actRecord
        End Try
    End Function

    ''' <summary>
    ''' Inserts a visit and its active exams, and returns the new visit key or -1. When
    ''' flagTransazioneLoc is True, the visit and its exams are written in one local transaction, so
    ''' they are all saved or all rolled back.
    ''' </summary>
    Public Function Table_LavVisite_Insert(ByVal actRecord As Record_Lav_Visite, _
                                           Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim varSql As String
        Dim jj As Integer
        Dim jjEsa As Integer
        Dim altroI As Integer

        Dim annullaTransaction As Boolean = False

        Try
            ' A negative key from GetNewCodice aborts the insert before any SQL is built or run.
            actRecord.codice = GetNewCodice("a_Lav_Visite")
            If actRecord.codice < 0 Then Return -1

            ' The VALUES list has no column names, so the values must follow the table's column
            ' order exactly. Each value appends its own trailing comma, and only the final value
            ' closes the list with ")".
            varSql = "INSERT INTO a_Lav_Visite VALUES ("
            varSql = varSql & _indiceArchivio.ToString & ","
            varSql = varSql & actRecord.codice.ToString & ","
            varSql = varSql & actRecord.codLav.ToString & ","
            ' 1 Jan 1900 stands for "no date" and is written as Null. Any other date is formatted
            ' by _db.ScriviData into the database's date literal.
            If actRecord.data = New DateTime(1900, 1, 1) Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & _db.ScriviData(actRecord.data.ToString) & ","
            End If
            ' The string "@@@@@" stands for an unset text field and becomes Null. Other text goes
            ' through FunzioniGen.TogliApici and is then wrapped in single quotes.
            If actRecord.tipo = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.tipo) & "',"
            End If
            If actRecord.motivo = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.motivo) & "',"
            End If
            ' Unlike the other numbers, an unset tipoRischio (-99) is stored as 0 rather than
            ' Null. Reading the visit back through Table_LavVisite_Get therefore gives 0, not -99.
            If actRecord.tipoRischio = -99 Then
                varSql = varSql & "0,"
            Else
                varSql = varSql & actRecord.tipoRischio.ToString & ","
            End If
            For jj = 0 To 4
                If actRecord.altriRischi(jj) = "@@@@@" Then
                    varSql = varSql & "Null,"
                Else
                    varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.altriRischi(jj)) & "',"
                End If
            Next
            ' -99 stands for an unset number and becomes Null. This means a real value of -99
            ' cannot be stored.
            If actRecord.peso = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.peso.ToString & ","
            End If
            If actRecord.altezza = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.altezza.ToString & ","
            End If
            If actRecord.pressMin = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.pressMin.ToString & ","
            End If
            If actRecord.pressMax = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.pressMax.ToString & ","
            End If
            If actRecord.freqCard = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.freqCard.ToString & ","
            End If
            ' ipertensione and terapiaIpertensione are read right after FreqCard in
            ' Table_LavVisite_Get, but they are not written here. They are appended after
            ' mod_user, because this positional list follows the table's column order, not the
            ' read order.
            If actRecord.alvo = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.alvo) & "',"
            End If
            If actRecord.diuresi = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.diuresi) & "',"
            End If
            If actRecord.insonnia = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.insonnia) & "',"
            End If
            If actRecord.ipnotici = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.ipnotici) & "',"
            End If
            If actRecord.dieta = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.dieta) & "',"
            End If
            If actRecord.caffe = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.caffe.ToString & ","
            End If
            If actRecord.superalcol = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.superalcol) & "',"
            End If
            If actRecord.alcolici = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.alcolici) & "',"
            End If
            If actRecord.fumo = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.fumo) & "',"
            End If
            If actRecord.fumo_numSigG = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.fumo_numSigG.ToString & ","
            End If
            If actRecord.fumo_anni = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.fumo_anni.ToString & ","
            End If
            If actRecord.fumo_anniEx = -99 Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & actRecord.fumo_anniEx.ToString & ","
            End If
            ' Each symptom emits three values in a fixed order: the text, the months, then the
            ' comp text. The 10 symptoms therefore add 30 values in total.
            For jjEsa = 0 To 9
                If actRecord.sintomo(jjEsa) = "@@@@@" Then
                    varSql = varSql & "Null,"
                Else
                    varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.sintomo(jjEsa)) & "',"
                End If
                If actRecord.sintomo_mesi(jjEsa) = -99 Then
                    varSql = varSql & "Null,"
                Else
                    varSql = varSql & actRecord.sintomo_mesi(jjEsa).ToString & ","
                End If
                If actRecord.sintomo_comp(jjEsa) = "@@@@@" Then
                    varSql = varSql & "Null,"
                Else
                    varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.sintomo_comp(jjEsa)) & "',"
                End If
            Next
            ' This single fixed Null fills the position between the symptom values and the ri
            ' values. altriSintomi is written separately, at the end of the list.
            varSql = varSql & "Null,"
            ' The ri values follow in index order, 0 to 19, matching Ri_1 to Ri_20.
            For altroI = 0 To 19
                If actRecord.ri(altroI) = "@@@@@" Then
                    varSql = varSql & "Null,"
                Else
                    varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.ri(altroI)) & "',"
                End If
            Next

            If actRecord.ri_data1 = New DateTime(1900, 1, 1) Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & _db.ScriviData(actRecord.ri_data1.ToString) & ","
            End If
            If actRecord.ri_data2 = New DateTime(1900, 1, 1) Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & _db.ScriviData(actRecord.ri_data2.ToString) & ","
            End If
            If actRecord.consigli = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.consigli) & "',"
            End If
            If actRecord.conclusioni = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.conclusioni) & "',"
            End If
            If actRecord.note = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.note) & "',"
            End If
            If actRecord.commenti = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If
            ' attivo has no sentinel check and is always written as quoted text.
            varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.attivo) & "',"
            If actRecord.mod_data = New DateTime(1900, 1, 1) Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.mod_user) & "',"
            End If

            If actRecord.ipertensione = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.ipertensione) & "',"
            End If
            If actRecord.terapiaIpertensione = "@@@@@" Then
                varSql = varSql & "Null,"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.terapiaIpertensione) & "',"
            End If

            ' altriSintomi is the last value, so both of its branches close the VALUES list with
            ' ")" instead of a comma.
            If actRecord.altriSintomi = "@@@@@" Then
                varSql = varSql & "Null)"
            Else
                varSql = varSql & "'" & FunzioniGen.TogliApici(actRecord.altriSintomi) & "')"
            End If

            ' The local transaction starts only after the SQL text is complete, and only when the
            ' caller asks for it. annullaTransaction records that a transaction is open and must
            ' still be committed or rolled back.
            If flagTransazioneLoc Then
                Call _db.TransBegin(False)
                annullaTransaction = True
            End If

            ' A result of zero or fewer affected rows counts as failure here. No exam rows are
            ' written in that case.
            If _db.EseguiComando(varSql) <= 0 Then
                If flagTransazioneLoc And annullaTransaction Then
                    Call _db.TransRollBack()
                    annullaTransaction = False
                End If
                Return -1
            End If

            ' Only exam slots with stato > 0 that are not obsoleto are saved. Each one gets visita
            ' set to the new visit key first. Each exam insert is called with its own transaction
            ' flag set to False.
            For jjEsa = 0 To 22
                If actRecord.elencoEsami(jjEsa).stato > 0 And Not actRecord.elencoEsami(jjEsa).obsoleto Then
                    actRecord.elencoEsami(jjEsa).visita = actRecord.codice
                    ' If any exam insert fails, the local transaction is rolled back, which also
                    ' removes the visit row written above.
                    If Table_VisiteEsami_Insert(actRecord.elencoEsami(jjEsa), False) <= 0 Then
                        If flagTransazioneLoc And annullaTransaction Then
                            Call _db.TransRollBack()
                            annullaTransaction = False
                        End If
                        Return -1
                    End If
                End If
            Next

            ' The commit happens only after the visit and every qualifying exam were written
            ' successfully.
            If flagTransazioneLoc And annullaTransaction Then
                Call _db.TransCommit()
                annullaTransaction = False
            End If

            Return actRecord.codice

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

            ' In the handler, annullaTransaction is True only while a local transaction is still
            ' open. A transaction that was already rolled back or committed is therefore not
            ' rolled back a second time.
            If flagTransazioneLoc And annullaTransaction Then Call _db.TransRollBack()

            Return -1
        End Try
    End Function


    ''' <summary>
    ''' Deletes the a_Rischi rows for the given tipo and codice in the current archive, and returns
    ''' 1 on success or -1 on failure. If progressivo is 0 or less, no Progressivo filter is added,
    ''' so every progressivo for that tipo and codice is deleted.
    ''' </summary>
    Private Function Table_Rischi_Delete(ByVal tipo As String, _
                                         ByVal codice As Integer, _
                                         Optional ByVal progressivo As Integer = 0, _
                                         Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim varSql As String
        Dim annullaTransaction As Boolean = False

        Try
            varSql = "DELETE FROM a_Rischi"
            varSql = varSql & " WHERE Archivio = " & _indiceArchivio.ToString
            ' tipo is the only text filter. It passes through FunzioniGen.TogliApici before being
            ' placed between quotes.
            varSql = varSql & " AND Tipo = '" & FunzioniGen.TogliApici(tipo) & "'"
            varSql = varSql & " AND Codice = " & codice.ToString
            If progressivo > 0 Then
                varSql = varSql & " AND Progressivo = " & progressivo.ToString
            End If

            If flagTransazioneLoc Then
                Call _db.TransBegin(False)
                annullaTransaction = True
            End If

            ' Only a negative result counts as failure here. Deleting zero rows still returns 1,
            ' whereas Table_LavVisite_Insert treats zero affected rows as failure.
            If _db.EseguiComando(varSql) < 0 Then
                If flagTransazioneLoc And annullaTransaction Then
                    Call _db.TransRollBack()
                    annullaTransaction = False
                End If
                Return -1
            End If

            ' With a local transaction, the delete becomes permanent only at this commit.
            If flagTransazioneLoc And annullaTransaction Then
                Call _db.TransCommit()
                annullaTransaction = False
            End If

            Return 1

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

            If flagTransazioneLoc And annullaTransaction Then Call _db.TransRollBack()

            Return -1
        End Try
    End Function


    ''' <summary>
    ''' Loads the single risk row identified by tipo, codice and progressivo in the current archive.
    ''' Fields whose column is Null, or all fields if no row matches, keep the defaults set by
    ''' Reset.
    ''' </summary>
    Private Function Table_Rischi_Get(ByVal tipo As String, _
                                      ByVal codice As Integer, _
                                      ByVal progressivo As Integer, _
                                      ByVal flagDefault As Boolean) As Record_Rischi
        Dim cursore As cursore
        Dim actRecord As Record_Rischi
        Dim varSql As String

        Dim jj As Integer

        actRecord = New Record_Rischi

        Try
            actRecord.Reset(flagDefault)

            varSql = "SELECT * FROM a_Rischi"
            varSql = varSql & " WHERE Archivio = " & _indiceArchivio.ToString
            varSql = varSql & " AND Tipo = '" & FunzioniGen.TogliApici(tipo) & "'"
            varSql = varSql & " AND Codice = " & codice.ToString
            varSql = varSql & " AND Progressivo = " & progressivo.ToString
            cursore = _db.Query(varSql)
            ' Only the row under the cursor is read, and the cursor is not advanced.
            If Not cursore.Eof Then
                If Not cursore.Campi("Tipo").IsNull Then actRecord.tipo = cursore.Campi("Tipo").Valore.ToString
                If Not cursore.Campi("Codice").IsNull Then actRecord.codice = CType(cursore.Campi("Codice").Valore, Int32)
                If Not cursore.Campi("Progressivo").IsNull Then actRecord.progressivo = CType(cursore.Campi("Progressivo").Valore, Int32)
                If Not cursore.Campi("Rischio").IsNull Then actRecord.rischio = cursore.Campi("Rischio").Valore.ToString
                ' Misura is converted to Double. The other numeric fields in this method are
                ' converted to Int32, except qtaAnno, which also uses Double.
                If Not cursore.Campi("Misura").IsNull Then actRecord.misura = CType(cursore.Campi("Misura").Valore, Double)
                If Not cursore.Campi("UM").IsNull Then actRecord.um = cursore.Campi("UM").Valore.ToString
                If Not cursore.Campi("Stima").IsNull Then actRecord.stima = cursore.Campi("Stima").Valore.ToString
                If Not cursore.Campi("Data").IsNull Then actRecord.data = CType(cursore.Campi("Data").Valore, DateTime)
                If Not cursore.Campi("TipoAgente").IsNull Then actRecord.tipoAgente = cursore.Campi("TipoAgente").Valore.ToString
                ' There are 12 numbered groups of columns. For jj = 1, the columns NCas_1,
                ' QtaAnno_1, UM_1, Metodo_1, Tempo_1, Inizio_1 and Fine_1 fill index 0 of nCas,
                ' qtaAnno, umN, metodo, tempo, inizio and fine.
                For jj = 1 To 12
                    If Not cursore.Campi("NCas_" & jj.ToString).IsNull Then actRecord.nCas(jj - 1) = cursore.Campi("NCas_" & jj.ToString).Valore.ToString
                    If Not cursore.Campi("QtaAnno_" & jj.ToString).IsNull Then actRecord.qtaAnno(jj - 1) = CType(cursore.Campi("QtaAnno_" & jj.ToString).Valore, Double)
                    If Not cursore.Campi("UM_" & jj.ToString).IsNull Then actRecord.umN(jj - 1) = cursore.Campi("UM_" & jj.ToString).Valore.ToString
                    If Not cursore.Campi("Metodo_" & jj.ToString).IsNull Then actRecord.metodo(jj - 1) = cursore.Campi("Metodo_" & jj.ToString).Valore.ToString
                    If Not cursore.Campi("Tempo_" & jj.ToString).IsNull Then actRecord.tempo(jj - 1) = cursore.Campi("Tempo_" & jj.ToString).Valore.ToString
                    If Not cursore.Campi("Inizio_" & jj.ToString).IsNull Then actRecord.inizio(jj - 1) = CType(cursore.Campi("Inizio_" & jj.ToString).Valore, DateTime)
                    If Not cursore.Campi("Fine_" & jj.ToString).IsNull Then actRecord.fine(jj - 1) = CType(cursore.Campi("Fine_" & jj.ToString).Valore, DateTime)
                Next
                If Not cursore.Campi("Commenti").IsNull Then actRecord.commenti = cursore.Campi("Commenti").Valore.ToString
                ' The five category columns are read as strings through ToString, not converted to
                ' Boolean.
                If Not cursore.Campi("Cancerogeno").IsNull Then actRecord.isCancerogeno = cursore.Campi("Cancerogeno").Valore.ToString
                If Not cursore.Campi("Chimico").IsNull Then actRecord.isChimico = cursore.Campi("Chimico").Valore.ToString
                If Not cursore.Campi("Posturale").IsNull Then actRecord.isPosturale = cursore.Campi("Posturale").Valore.ToString
                If Not cursore.Campi("Mutageno").IsNull Then actRecord.isMutageno = cursore.Campi("Mutageno").Valore.ToString
                If Not cursore.Campi("Biologico").IsNull Then actRecord.isBiologico = cursore.Campi("Biologico").Valore.ToString
            End If
            cursore.Chiudi()

            Return actRecord

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' On failure the record is reset, so no partly read values are returned, and the
            ' caller receives defaults just as for a missing row.
            actRecord.Reset(flagDefault)
            Return actRecord
        End Try
    End Function

End Class
