' Reads and inserts rows of two worker-linked tables, a_Lav_AnamFam and a_Lav_AnamFis, each scoped
' to the current archive by an Archivio column filled from _indiceArchivio. Each Get method builds
' a SELECT on archive plus Codice and starts from a record that Reset has already filled. It then
' copies every non-null column of the row at the cursor into that record, and returns the record
' whether or not a row is found or an error occurs. Each Insert method takes a fresh key from
' GetNewCodice, writes the record's fields positionally into an INSERT with sentinel values turned
' into SQL Null, and runs it through _db, optionally inside a transaction it opens itself. All
' four methods report exceptions through ExceptionMessage instead of throwing, so callers detect
' failure only from what is returned.
Partial Public Class DbArchivio

#Region "Table_LavAnamFam"

  ''' <summary>
  ''' Looks up one a_Lav_AnamFam row by codice within the current archive and always hands back a
  ''' record object, never Nothing, whether the row exists, has nulls, or the query fails.
  ''' </summary>
  Public Function Table_LavAnamFam_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_AnamFam
    Dim dbc As DataAccess.cursore
    Dim myRecord As New Record_Lav_AnamFam
    Dim sqlstr As String

    Try
      ' Reset runs before the query, so any field the row does not overwrite, and the whole record
      ' when no row matches, keeps the values chosen by flagDefault.
      myRecord.Reset(flagDefault)

      sqlstr = "SELECT * FROM a_Lav_AnamFam"
      ' Example: with _indiceArchivio 2 and codice 37 the statement becomes SELECT * FROM
      ' a_Lav_AnamFam WHERE Archivio = 2 AND Codice = 37; both values are integers, so no quoting
      ' is involved.
      sqlstr &= " WHERE Archivio = " & _indiceArchivio.ToString
      sqlstr &= " AND Codice = " & codice.ToString

      dbc = _db.Query(sqlstr)
      ' Only the row at the cursor is read and any further rows are ignored; when Eof is already
      ' true the reset record goes back unchanged.
      If Not dbc.Eof Then
        ' Each column is copied only when it is not null, so a null in the table leaves the Reset
        ' value in place instead of reaching CInt, CDate or ToString.
        If Not dbc.Campi("Codice").IsNull Then
          myRecord.codice = CInt(dbc.Campi("Codice").Valore)
        End If
        If Not dbc.Campi("Lavoratore").IsNull Then
          myRecord.codLav = CInt(dbc.Campi("Lavoratore").Valore)
        End If
        If Not dbc.Campi("Eredopatie").IsNull Then
          myRecord.eredopatie = dbc.Campi("Eredopatie").Valore.ToString
        End If
        If Not dbc.Campi("Padre_Patologia1").IsNull Then
          myRecord.padre_patologia1 = dbc.Campi("Padre_Patologia1").Valore.ToString
        End If
        If Not dbc.Campi("Padre_Patologia2").IsNull Then
          myRecord.padre_patologia2 = dbc.Campi("Padre_Patologia2").Valore.ToString
        End If
        If Not dbc.Campi("Padre_EtaDecesso").IsNull Then
          ' Integer columns go through CInt, which throws on a value it cannot convert; that
          ' exception lands in the Catch and the record is reset again.
          myRecord.padre_etaDecesso = CInt(dbc.Campi("Padre_EtaDecesso").Valore)
        End If
        If Not dbc.Campi("Padre_CausaDecesso").IsNull Then
          myRecord.padre_causaDecesso = dbc.Campi("Padre_CausaDecesso").Valore.ToString
        End If
        If Not dbc.Campi("Madre_Patologia1").IsNull Then
          myRecord.madre_patologia1 = dbc.Campi("Madre_Patologia1").Valore.ToString
        End If
        If Not dbc.Campi("Madre_Patologia2").IsNull Then
          myRecord.madre_patologia2 = dbc.Campi("Madre_Patologia2").Valore.ToString
        End If
        If Not dbc.Campi("Madre_EtaDecesso").IsNull Then
          myRecord.madre_etaDecesso = CInt(dbc.Campi("Madre_EtaDecesso").Valore)
        End If
        If Not dbc.Campi("Madre_CausaDecesso").IsNull Then
          myRecord.madre_causaDecesso = dbc.Campi("Madre_CausaDecesso").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_1").IsNull Then
          myRecord.collaterale1 = dbc.Campi("Collaterale_1").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_1_Patologia1").IsNull Then
          myRecord.collaterale1_patologia1 = dbc.Campi("Collaterale_1_Patologia1").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_1_Patologia2").IsNull Then
          myRecord.collaterale1_patologia2 = dbc.Campi("Collaterale_1_Patologia2").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_2").IsNull Then
          myRecord.collaterale2 = dbc.Campi("Collaterale_2").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_2_Patologia1").IsNull Then
          myRecord.collaterale2_patologia1 = dbc.Campi("Collaterale_2_Patologia1").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_2_Patologia2").IsNull Then
          myRecord.collaterale2_patologia2 = dbc.Campi("Collaterale_2_Patologia2").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_3").IsNull Then
          myRecord.collaterale3 = dbc.Campi("Collaterale_3").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_3_Patologia1").IsNull Then
          myRecord.collaterale3_patologia1 = dbc.Campi("Collaterale_3_Patologia1").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_3_Patologia2").IsNull Then
          myRecord.collaterale3_patologia2 = dbc.Campi("Collaterale_3_Patologia2").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_4").IsNull Then
          myRecord.collaterale4 = dbc.Campi("Collaterale_4").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_4_Patologia1").IsNull Then
          myRecord.collaterale4_patologia1 = dbc.Campi("Collaterale_4_Patologia1").Valore.ToString
        End If
        If Not dbc.Campi("Collaterale_4_Patologia2").IsNull Then
          myRecord.collaterale4_patologia2 = dbc.Campi("Collaterale_4_Patologia2").Valore.ToString
        End If
        If Not dbc.Campi("Commenti").IsNull Then
          myRecord.commenti = dbc.Campi("Commenti").Valore.ToString
        End If
        If Not dbc.Campi("Attivo").IsNull Then
          myRecord.attivo = dbc.Campi("Attivo").Valore.ToString
        End If

        ' Ultima modifica
        If Not dbc.Campi("LastMod_Data").IsNull Then
          ' LastMod_Data goes through CDate; a stored value that cannot convert ends in the Catch
          ' like any other failure.
          myRecord.mod_data = CDate(dbc.Campi("LastMod_Data").Valore)
        End If
        If Not dbc.Campi("LastMod_User").IsNull Then
          myRecord.mod_user = dbc.Campi("LastMod_User").Valore.ToString
        End If

      End If
      ' Eof falls through to this line as well, so the cursor is closed whether or not a row was
      ' found.
      dbc.Chiudi()

      Return myRecord

    Catch ex As Exception
      ' On failure the record is reset a second time, discarding fields already copied from the
      ' row, so the caller does not get a half-filled record.
      ExceptionMessage(ex)
      myRecord.Reset(flagDefault)
      Return myRecord
    End Try

  End Function

  ''' <summary>
  ''' Inserts actRecord as a new row and returns its new Codice, or -1 when no key is obtained, the
  ''' command reports no success, or an exception occurs. With flagTransazioneLoc True the single
  ''' INSERT is wrapped in a transaction opened and closed here; with False no transaction call is
  ''' made by this method.
  ''' </summary>
  Public Function Table_LavAnamFam_Insert(ByVal actRecord As Record_Lav_AnamFam, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
    Dim sqlstr As String
    ' Records whether this method itself opened a transaction, so rollback and commit are issued
    ' only for a transaction begun here.
    Dim flagTransazioneOpen As Boolean = False

    Try
      ' Assegna chiave successiva (sulla TABELLA)
      actRecord.codice = GetNewCodice("a_Lav_AnamFam")
      ' A negative key from GetNewCodice is treated as failure before any SQL is built or any
      ' transaction opened, so nothing needs rolling back.
      If actRecord.codice < 0 Then Return -1

      ' Creazione stringa SQL
      sqlstr = "INSERT INTO a_Lav_AnamFam VALUES ("
      ' The INSERT has no column list, so values must be appended in exactly the table's column
      ' order as written here, Archivio and Codice first; a field added to the record must go in
      ' at its table position or every later value shifts into the wrong column.
      sqlstr &= _indiceArchivio.ToString & ","
      sqlstr &= actRecord.codice.ToString & ","
      sqlstr &= actRecord.codLav.ToString & ","
      ' The string @@@@@ marks a field with no value and is written as SQL Null; any other text
      ' goes through TogliApici and is wrapped in single quotes, each value followed by a comma.
      If actRecord.eredopatie = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.eredopatie) & "',"
      End If
      If actRecord.padre_patologia1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.padre_patologia1) & "',"
      End If
      If actRecord.padre_patologia2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.padre_patologia2) & "',"
      End If
      ' Integer fields use -99 as their no-value marker: padre_etaDecesso -99 adds Null, while 72
      ' adds the bare number 72 without quotes.
      If actRecord.padre_etaDecesso = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.padre_etaDecesso.ToString & ","
      End If
      If actRecord.padre_causaDecesso = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.padre_causaDecesso) & "',"
      End If
      If actRecord.madre_patologia1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.madre_patologia1) & "',"
      End If
      If actRecord.madre_patologia2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.madre_patologia2) & "',"
      End If
      If actRecord.madre_etaDecesso = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.madre_etaDecesso.ToString & ","
      End If
      If actRecord.madre_causaDecesso = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.madre_causaDecesso) & "',"
      End If
      If actRecord.collaterale1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale1) & "',"
      End If
      If actRecord.collaterale1_patologia1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale1_patologia1) & "',"
      End If
      If actRecord.collaterale1_patologia2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale1_patologia2) & "',"
      End If
      If actRecord.collaterale2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale2) & "',"
      End If
      If actRecord.collaterale2_patologia1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale2_patologia1) & "',"
      End If
      If actRecord.collaterale2_patologia2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale2_patologia2) & "',"
      End If
      If actRecord.collaterale3 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale3) & "',"
      End If
      If actRecord.collaterale3_patologia1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale3_patologia1) & "',"
      End If
      If actRecord.collaterale3_patologia2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale3_patologia2) & "',"
      End If
      If actRecord.collaterale4 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale4) & "',"
      End If
      If actRecord.collaterale4_patologia1 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale4_patologia1) & "',"
      End If
      If actRecord.collaterale4_patologia2 = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.collaterale4_patologia2) & "',"
      End If
      If actRecord.commenti = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.commenti) & "',"
      End If
      ' Attivo has no sentinel check, so it is always written as a quoted string and never as
      ' Null.
      sqlstr &= "'" & TogliApici(actRecord.attivo) & "',"

      ' Ultima modifica
      If actRecord.mod_data = #1/1/1900# Then
        ' The date 1 January 1900 is the no-value marker for mod_data and becomes Null; any other
        ' date is passed as its ToString text to _db.ScriviData.
        sqlstr &= "Null,"
      Else
        sqlstr &= _db.ScriviData(actRecord.mod_data.ToString) & ","
      End If
      If actRecord.mod_user = "@@@@@" Then
        ' mod_user is the last value, so both branches close the VALUES parenthesis instead of
        ' adding a comma.
        sqlstr &= "Null)"
      Else
        sqlstr &= "'" & TogliApici(actRecord.mod_user) & "')"
      End If

      ' Avvio transazione locale
      If flagTransazioneLoc = True Then
        ' The transaction starts only after the statement is fully built, so an exception while
        ' building never leaves one open.
        _db.TransBegin(False)
        flagTransazioneOpen = True
      End If

      ' A result of zero or less from EseguiComando counts as a failed insert: a transaction
      ' opened here is rolled back and -1 returned.
      If _db.EseguiComando(sqlstr) <= 0 Then
        ' Errore durante inserimento riga
        If flagTransazioneLoc And flagTransazioneOpen Then
          _db.TransRollBack()
          flagTransazioneOpen = False
        End If
        Return -1
      End If

      ' Chiusura transazione locale
      If flagTransazioneLoc And flagTransazioneOpen Then
        ' Commit is issued only for a transaction begun here; with flagTransazioneLoc False the
        ' row is left to whatever transaction state _db already had.
        _db.TransCommit()
        flagTransazioneOpen = False
      End If
      ' The returned key is the one obtained from GetNewCodice and also stored in
      ' actRecord.codice.
      Return actRecord.codice

    Catch ex As Exception
      ' After reporting, a transaction opened here is rolled back before -1 is returned; none was
      ' open if the exception came from key assignment or string building.
      ExceptionMessage(ex)
      ' Chiusura transazione locale
      If flagTransazioneLoc And flagTransazioneOpen Then _db.TransRollBack()
      Return -1
    End Try

  End Function

#End Region

#Region "Table_LavAnamFis"

  ''' <summary>
  ''' Reads the a_Lav_AnamFis row for codice in the current archive with the same reset-then-copy
  ''' rule: a missing row or null columns keep the values from Reset(flagDefault), and a record is
  ''' returned in every case.
  ''' </summary>
  Public Function Table_LavAnamFis_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_AnamFis
    Dim dbc As DataAccess.cursore
    Dim myRecord As New Record_Lav_AnamFis
    Dim sqlstr As String

    Try
      myRecord.Reset(flagDefault)

      sqlstr = "SELECT * FROM a_Lav_AnamFis"
      sqlstr &= " WHERE Archivio = " & _indiceArchivio.ToString
      ' Example: _indiceArchivio 2 and codice 5 give SELECT * FROM a_Lav_AnamFis WHERE Archivio =
      ' 2 AND Codice = 5.
      sqlstr &= " AND Codice = " & codice.ToString

      dbc = _db.Query(sqlstr)
      If Not dbc.Eof Then
        If Not dbc.Campi("Codice").IsNull Then
          myRecord.codice = CInt(dbc.Campi("Codice").Valore)
        End If
        If Not dbc.Campi("Lavoratore").IsNull Then
          myRecord.codLav = CInt(dbc.Campi("Lavoratore").Valore)
        End If
        If Not dbc.Campi("Parto").IsNull Then
          myRecord.parto = dbc.Campi("Parto").Valore.ToString
        End If
        If Not dbc.Campi("Sviluppo").IsNull Then
          myRecord.sviluppo = dbc.Campi("Sviluppo").Valore.ToString
        End If
        If Not dbc.Campi("Scolarita").IsNull Then
          myRecord.scolarita = dbc.Campi("Scolarita").Valore.ToString
        End If
        If Not dbc.Campi("ServMilit").IsNull Then
          myRecord.servMilit = dbc.Campi("ServMilit").Valore.ToString
        End If
        If Not dbc.Campi("AttFis").IsNull Then
          myRecord.attFis = dbc.Campi("AttFis").Valore.ToString
        End If
        If Not dbc.Campi("AttFisTipo").IsNull Then
          myRecord.attFisTipo = dbc.Campi("AttFisTipo").Valore.ToString
        End If
        If Not dbc.Campi("Menarca").IsNull Then
          ' Menarca, the four AnamOstetrica columns and Menop_Anni go through CInt, so an
          ' unconvertible value ends in the Catch; the other text columns use ToString.
          myRecord.menarca = CInt(dbc.Campi("Menarca").Valore)
        End If
        If Not dbc.Campi("Ciclo").IsNull Then
          myRecord.ciclo = dbc.Campi("Ciclo").Valore.ToString
        End If
        If Not dbc.Campi("Dismenorrea").IsNull Then
          myRecord.dismenorrea = dbc.Campi("Dismenorrea").Valore.ToString
        End If
        If Not dbc.Campi("NoteCiclo").IsNull Then
          myRecord.noteCiclo = dbc.Campi("NoteCiclo").Valore.ToString
        End If
        If Not dbc.Campi("AnamOstetrica1").IsNull Then
          myRecord.anamOstetrica1 = CInt(dbc.Campi("AnamOstetrica1").Valore)
        End If
        If Not dbc.Campi("AnamOstetrica2").IsNull Then
          myRecord.anamOstetrica2 = CInt(dbc.Campi("AnamOstetrica2").Valore)
        End If
        If Not dbc.Campi("AnamOstetrica3").IsNull Then
          myRecord.anamOstetrica3 = CInt(dbc.Campi("AnamOstetrica3").Valore)
        End If
        If Not dbc.Campi("AnamOstetrica4").IsNull Then
          myRecord.anamOstetrica4 = CInt(dbc.Campi("AnamOstetrica4").Valore)
        End If
        If Not dbc.Campi("Menop_Tipo").IsNull Then
          myRecord.menop_tipo = dbc.Campi("Menop_Tipo").Valore.ToString
        End If
        If Not dbc.Campi("Menop_Anni").IsNull Then
          myRecord.menop_anni = CInt(dbc.Campi("Menop_Anni").Valore)
        End If
        If Not dbc.Campi("Menop_Disturbi").IsNull Then
          myRecord.menop_disturbi = dbc.Campi("Menop_Disturbi").Valore.ToString
        End If
        If Not dbc.Campi("Commenti").IsNull Then
          myRecord.commenti = dbc.Campi("Commenti").Valore.ToString
        End If
        If Not dbc.Campi("Attivo").IsNull Then
          myRecord.attivo = dbc.Campi("Attivo").Valore.ToString
        End If

        ' Ultima modifica
        If Not dbc.Campi("LastMod_Data").IsNull Then
          myRecord.mod_data = CDate(dbc.Campi("LastMod_Data").Valore)
        End If
        If Not dbc.Campi("LastMod_User").IsNull Then
          myRecord.mod_user = dbc.Campi("LastMod_User").Valore.ToString
        End If

      End If
      ' Reached with or without a matching row, so the cursor is closed in both cases on the
      ' normal path.
      dbc.Chiudi()

      Return myRecord

    Catch ex As Exception
      ExceptionMessage(ex)
      ' Resetting again discards any fields copied before the failure.
      myRecord.Reset(flagDefault)
      Return myRecord
    End Try

  End Function

  ''' <summary>
  ''' Inserts an a_Lav_AnamFis row under a fresh key from GetNewCodice with the same sentinel,
  ''' positional-order and local-transaction rules as the a_Lav_AnamFam insert; returns the new
  ''' Codice or -1.
  ''' </summary>
  Public Function Table_LavAnamFis_Insert(ByVal actRecord As Record_Lav_AnamFis, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
    Dim sqlstr As String
    Dim flagTransazioneOpen As Boolean = False

    Try
      ' Assegna chiave successiva (sulla TABELLA)
      actRecord.codice = GetNewCodice("a_Lav_AnamFis")
      If actRecord.codice < 0 Then Return -1

      ' Creazione stringa SQL
      sqlstr = "INSERT INTO a_Lav_AnamFis VALUES ("
      ' Values are positional because no column list is given; the first three are always archive
      ' index, new key and worker code, written as bare integers.
      sqlstr &= _indiceArchivio.ToString & ","
      sqlstr &= actRecord.codice.ToString & ","
      sqlstr &= actRecord.codLav.ToString & ","
      If actRecord.parto = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.parto) & "',"
      End If
      If actRecord.sviluppo = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.sviluppo) & "',"
      End If
      If actRecord.scolarita = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.scolarita) & "',"
      End If
      If actRecord.servMilit = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.servMilit) & "',"
      End If
      If actRecord.attFis = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.attFis) & "',"
      End If
      If actRecord.attFisTipo = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.attFisTipo) & "',"
      End If
      ' menarca, anamOstetrica1 to anamOstetrica4 and menop_anni use -99 for no value: menarca 12
      ' is written as the bare 12, menarca -99 as Null.
      If actRecord.menarca = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.menarca.ToString & ","
      End If
      If actRecord.ciclo = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.ciclo) & "',"
      End If
      If actRecord.dismenorrea = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.dismenorrea) & "',"
      End If
      If actRecord.noteCiclo = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.noteCiclo) & "',"
      End If
      If actRecord.anamOstetrica1 = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.anamOstetrica1.ToString & ","
      End If
      If actRecord.anamOstetrica2 = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.anamOstetrica2.ToString & ","
      End If
      If actRecord.anamOstetrica3 = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.anamOstetrica3.ToString & ","
      End If
      If actRecord.anamOstetrica4 = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.anamOstetrica4.ToString & ","
      End If
      If actRecord.menop_tipo = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.menop_tipo) & "',"
      End If
      If actRecord.menop_anni = -99 Then
        sqlstr &= "Null,"
      Else
        sqlstr &= actRecord.menop_anni.ToString & ","
      End If
      If actRecord.menop_disturbi = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.menop_disturbi) & "',"
      End If
      If actRecord.commenti = "@@@@@" Then
        sqlstr &= "Null,"
      Else
        sqlstr &= "'" & TogliApici(actRecord.commenti) & "',"
      End If
      ' As in the family table, attivo is always quoted and never Null.
      sqlstr &= "'" & TogliApici(actRecord.attivo) & "',"

      ' Ultima modifica
      If actRecord.mod_data = #1/1/1900# Then
        ' A mod_data of 1 January 1900 stands for no date and is written as Null.
        sqlstr &= "Null,"
      Else
        sqlstr &= _db.ScriviData(actRecord.mod_data.ToString) & ","
      End If
      If actRecord.mod_user = "@@@@@" Then
        sqlstr &= "Null)"
      Else
        sqlstr &= "'" & TogliApici(actRecord.mod_user) & "')"
      End If

      ' Avvio transazione locale
      If flagTransazioneLoc = True Then
        ' Opened only after the statement is complete, so a failure while building needs no
        ' rollback.
        _db.TransBegin(False)
        flagTransazioneOpen = True
      End If

      ' Zero or less from EseguiComando means the row was not inserted; a transaction opened here
      ' is rolled back and -1 returned.
      If _db.EseguiComando(sqlstr) <= 0 Then
        ' Errore durante inserimento riga
        If flagTransazioneLoc And flagTransazioneOpen Then
          _db.TransRollBack()
          flagTransazioneOpen = False
        End If
        Return -1
      End If

      ' Chiusura transazione locale
      If flagTransazioneLoc And flagTransazioneOpen Then
        _db.TransCommit()
        flagTransazioneOpen = False
      End If
      ' Success returns the same key that GetNewCodice assigned to actRecord.codice.
      Return actRecord.codice

    Catch ex As Exception
      ' Exceptions are reported, and a transaction opened here is rolled back before returning -1.
      ExceptionMessage(ex)
      ' Chiusura transazione locale
      If flagTransazioneLoc And flagTransazioneOpen Then _db.TransRollBack()
      Return -1
    End Try

  End Function

#End Region

End Class
