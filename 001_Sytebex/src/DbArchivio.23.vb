' Reads and writes rows of the a_Ditte, a_Ditte_Allegati and a_Ditte_Gruppi tables that belong to
' the archive numbered _indiceArchivio, using SQL text sent through the shared _db object. Insert
' and update methods turn each record field into an SQL literal. Sentinel values ("@@@@@" for
' strings, -99 for numbers, 1 January 1900 for dates) become Null or a fixed default. Any failure
' gives a result of -1. When flagTransazioneLoc is True these methods open their own transaction
' and then commit or roll it back; otherwise they leave transaction control to the caller. Get
' methods reset a record, query one row by archive and code, and copy each non-null column into
' it, so they return a record even when no row matches or an error occurs.
Imports System.IO
Imports GestioneDB.LR

''' <summary>
''' Classe generica di gestione database
''' </summary>
''' <remarks></remarks>
Partial Public Class DbArchivio

#Region " Tabella Ditte "

  ''' <summary>
  ''' UPDATE nella tabella DITTE
  ''' </summary>
  ''' <param name="actRecord">record da modificare</param>
  ''' <param name="flagTransazioneLoc"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Function Table_Ditte_Update(ByVal actRecord As Record_Ditte, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

    ' strSQL collects one "column = value" clause per column. Each clause ends with a comma except
    ' the last one (CodClass), so the WHERE clause can be appended directly after it.
    Dim strSQL As String
    Dim rec_count As Integer
    ' flagTransazioneExt is True only while a transaction begun by this method is still open.
    ' Commit and rollback test it together with flagTransazioneLoc, so they act only on that
    ' transaction and never on one the caller opened.
    Dim flagTransazioneExt As Boolean = False

    ' -1 is the failure value returned on every path except a successful update.
    rec_count = -1

    Try

      ' The record is validated before any SQL is built, so an invalid record returns -1 without
      ' touching the database or any transaction.
      If actRecord.DatiValidi(False) = False Then
        Return -1
      End If

      ' Every column is rewritten, so the caller must pass a fully loaded record, because a field
      ' left at its sentinel overwrites the stored value. For example, ragSoc = "@@@@@" adds "
      ' RagSoc = Null,", while ragSoc = "Alfa" adds " RagSoc = 'Alfa'," after TogliApici. For the
      ' sentinels, livello -99 writes 3, while codPadre and visite_periodo at -99 write 0.
      ' Visite_complete and attivo at "@@@@@" write 'N', and a 1/1/1900 date writes Null. Numbers
      ' go in unquoted, and dates go in as whatever _db.ScriviData returns, also without added
      ' quotes.
      strSQL = "UPDATE a_Ditte SET"
      ' RagSoc
      If actRecord.ragSoc = "@@@@@" Then strSQL = strSQL & " RagSoc = Null," Else strSQL = strSQL & " RagSoc = '" & TogliApici(actRecord.ragSoc) & "',"
      ' Codifica
      If actRecord.codifica = "@@@@@" Then strSQL = strSQL & " Codifica = Null," Else strSQL = strSQL & " Codifica = '" & TogliApici(actRecord.codifica) & "',"
      ' CF
      If actRecord.cf = "@@@@@" Then strSQL = strSQL & " CF = Null," Else strSQL = strSQL & " CF = '" & TogliApici(actRecord.cf) & "',"
      ' PI
      If actRecord.pi = "@@@@@" Then strSQL = strSQL & " PI = Null," Else strSQL = strSQL & " PI = '" & TogliApici(actRecord.pi) & "',"
      'Livello
      If actRecord.livello = -99 Then strSQL = strSQL & " Livello = 3," Else strSQL = strSQL & " Livello = " & actRecord.livello.ToString & ","
      ' CodPadre
      If actRecord.codPadre = -99 Then strSQL = strSQL & " CodPadre = 0," Else strSQL = strSQL & " CodPadre = " & actRecord.codPadre.ToString & ","
      ' S_Indirizzo
      If actRecord.s_indirizzo = "@@@@@" Then strSQL = strSQL & " S_Indirizzo = Null," Else strSQL = strSQL & " S_Indirizzo = '" & TogliApici(actRecord.s_indirizzo) & "',"
      ' S_Comune
      If actRecord.s_comune = "@@@@@" Then strSQL = strSQL & " S_Comune = Null," Else strSQL = strSQL & " S_Comune = '" & TogliApici(actRecord.s_comune) & "',"
      ' S_Provincia
      If actRecord.s_provincia = "@@@@@" Then strSQL = strSQL & " S_Provincia = Null," Else strSQL = strSQL & " S_Provincia = '" & TogliApici(actRecord.s_provincia) & "',"
      ' S_CAP
      If actRecord.s_cap = "@@@@@" Then strSQL = strSQL & " S_CAP = Null," Else strSQL = strSQL & " S_CAP = '" & TogliApici(actRecord.s_cap) & "',"
      ' S_Telefono
      If actRecord.s_telefono = "@@@@@" Then strSQL = strSQL & " S_Telefono = Null," Else strSQL = strSQL & " S_Telefono = '" & TogliApici(actRecord.s_telefono) & "',"
      ' S_Fax
      If actRecord.s_fax = "@@@@@" Then strSQL = strSQL & " S_Fax = Null," Else strSQL = strSQL & " S_Fax = '" & TogliApici(actRecord.s_fax) & "',"
      ' S_CodIstat
      If actRecord.s_codIstat = "@@@@@" Then strSQL = strSQL & " S_CodIstat = Null," Else strSQL = strSQL & " S_CodIstat = '" & TogliApici(actRecord.s_codIstat) & "',"
      ' S_Email
      If actRecord.s_email = "@@@@@" Then strSQL = strSQL & " S_Email = Null," Else strSQL = strSQL & " S_Email = '" & TogliApici(actRecord.s_email) & "',"
      ' UL_Descrizione
      If actRecord.ul_descrizione = "@@@@@" Then strSQL = strSQL & " UL_Descrizione = Null," Else strSQL = strSQL & " UL_Descrizione = '" & TogliApici(actRecord.ul_descrizione) & "',"
      ' UL_Indirizzo
      If actRecord.ul_indirizzo = "@@@@@" Then strSQL = strSQL & " UL_Indirizzo = Null," Else strSQL = strSQL & " UL_Indirizzo = '" & TogliApici(actRecord.ul_indirizzo) & "',"
      ' UL_Comune
      If actRecord.ul_comune = "@@@@@" Then strSQL = strSQL & " UL_Comune = Null," Else strSQL = strSQL & " UL_Comune = '" & TogliApici(actRecord.ul_comune) & "',"
      ' UL_Provincia
      If actRecord.ul_provincia = "@@@@@" Then strSQL = strSQL & " UL_Provincia = Null," Else strSQL = strSQL & " UL_Provincia = '" & TogliApici(actRecord.ul_provincia) & "',"
      ' UL_CAP
      If actRecord.ul_cap = "@@@@@" Then strSQL = strSQL & " UL_CAP = Null," Else strSQL = strSQL & " UL_CAP = '" & TogliApici(actRecord.ul_cap) & "',"
      ' UL_Telefono
      If actRecord.ul_telefono = "@@@@@" Then strSQL = strSQL & " UL_Telefono = Null," Else strSQL = strSQL & " UL_Telefono = '" & TogliApici(actRecord.ul_telefono) & "',"
      ' UL_Fax
      If actRecord.ul_fax = "@@@@@" Then strSQL = strSQL & " UL_Fax = Null," Else strSQL = strSQL & " UL_Fax = '" & TogliApici(actRecord.ul_fax) & "',"
      ' UL_CodIstat
      If actRecord.ul_codIstat = "@@@@@" Then strSQL = strSQL & " UL_CodIstat = Null," Else strSQL = strSQL & " UL_CodIstat = '" & TogliApici(actRecord.ul_codIstat) & "',"
      ' UL_ASL
      If actRecord.ul_asl = "@@@@@" Then strSQL = strSQL & " UL_ASL = Null," Else strSQL = strSQL & " UL_ASL = '" & TogliApici(actRecord.ul_asl) & "',"
      ' UL_Email
      If actRecord.ul_email = "@@@@@" Then strSQL = strSQL & " UL_Email = Null," Else strSQL = strSQL & " UL_Email = '" & TogliApici(actRecord.ul_email) & "',"
      ' U_PEC
      If actRecord.ul_pec = "@@@@@" Then strSQL = strSQL & " U_PEC = Null," Else strSQL = strSQL & " U_PEC = '" & TogliApici(actRecord.ul_pec) & "',"
      ' U_Codice_Dest
      If actRecord.ul_codice_dest = "@@@@@" Then strSQL = strSQL & " U_CodDest = Null," Else strSQL = strSQL & " U_CodDest = '" & TogliApici(actRecord.ul_codice_dest) & "',"
      ' CodIstat
      If actRecord.codIstat = "@@@@@" Then strSQL = strSQL & " CodIstat = Null," Else strSQL = strSQL & " CodIstat = '" & TogliApici(actRecord.codIstat) & "',"
      ' Lavorazione
      If actRecord.lavorazione = "@@@@@" Then strSQL = strSQL & " Lavorazione = Null," Else strSQL = strSQL & " Lavorazione = '" & TogliApici(actRecord.lavorazione) & "',"
      ' VoceInail
      If actRecord.voceInail = "@@@@@" Then strSQL = strSQL & " VoceInail = Null," Else strSQL = strSQL & " VoceInail = '" & TogliApici(actRecord.voceInail) & "',"
      ' Ateco
      If actRecord.ateco = "@@@@@" Then strSQL = strSQL & " Ateco = Null," Else strSQL = strSQL & " Ateco = '" & TogliApici(actRecord.ateco) & "',"
      ' Med_Nome
      If actRecord.med_nome = "@@@@@" Then strSQL = strSQL & " Med_Nome = Null," Else strSQL = strSQL & " Med_Nome = '" & TogliApici(actRecord.med_nome) & "',"
      ' Med_Indirizzo 
      If actRecord.med_indirizzo = "@@@@@" Then strSQL = strSQL & " Med_Indirizzo = Null," Else strSQL = strSQL & " Med_Indirizzo = '" & TogliApici(actRecord.med_indirizzo) & "',"
      ' Med_Telefono 
      If actRecord.med_telefono = "@@@@@" Then strSQL = strSQL & " Med_Telefono = Null," Else strSQL = strSQL & " Med_Telefono = '" & TogliApici(actRecord.med_telefono) & "',"
      ' Med_Email 
      If actRecord.med_email = "@@@@@" Then strSQL = strSQL & " Med_Email = Null," Else strSQL = strSQL & " Med_Email = '" & TogliApici(actRecord.med_email) & "',"
      ' Med_CF
      If actRecord.med_cf = "@@@@@" Then strSQL = strSQL & " Med_CF = Null," Else strSQL = strSQL & " Med_CF = '" & TogliApici(actRecord.med_cf) & "',"
      ' Med_DataNasc
      If actRecord.med_dataNasc = #1/1/1900# Then strSQL = strSQL & " Med_DataNasc = Null," Else strSQL = strSQL & " Med_DataNasc = " & _db.ScriviData(actRecord.med_dataNasc.ToString) & ","
      ' Med_LuogoNasc
      If actRecord.med_luogoNasc = "@@@@@" Then strSQL = strSQL & " Med_LuogoNasc = Null," Else strSQL = strSQL & " Med_LuogoNasc = '" & TogliApici(actRecord.med_luogoNasc) & "',"
      ' Visite_Inizio
      If actRecord.visite_inizio = #1/1/1900# Then strSQL = strSQL & " Visite_Inizio = Null," Else strSQL = strSQL & " Visite_Inizio = " & _db.ScriviData(actRecord.visite_inizio.ToString) & ","
      ' Visite_Periodo
      If actRecord.visite_periodo = -99 Then strSQL = strSQL & " Visite_Periodo = 0," Else strSQL = strSQL & " Visite_Periodo = " & actRecord.visite_periodo.ToString & ","
      ' Visite_Complete
      If actRecord.visite_complete = "@@@@@" Then strSQL = strSQL & " Visite_Complete = 'N'," Else strSQL = strSQL & " Visite_Complete = '" & TogliApici(actRecord.visite_complete) & "',"
      ' DatoreLav
      If actRecord.RSPP = "@@@@@" Then strSQL = strSQL & " DatoreLav = Null," Else strSQL = strSQL & " DatoreLav = '" & TogliApici(actRecord.RSPP) & "',"
      ' Rappr_Nome
      If actRecord.datoreLav_nome = "@@@@@" Then strSQL = strSQL & " Rappr_Nome = Null," Else strSQL = strSQL & " Rappr_Nome = '" & TogliApici(actRecord.datoreLav_nome) & "',"
      ' Rappr_Indirizzo
      If actRecord.datoreLav_indirizzo = "@@@@@" Then strSQL = strSQL & " Rappr_Indirizzo = Null," Else strSQL = strSQL & " Rappr_Indirizzo = '" & TogliApici(actRecord.datoreLav_indirizzo) & "',"
      ' Rappr_Qualifica
      If actRecord.datoreLav_qualifica = "@@@@@" Then strSQL = strSQL & " Rappr_Qualifica = Null," Else strSQL = strSQL & " Rappr_Qualifica = '" & TogliApici(actRecord.datoreLav_qualifica) & "',"
      ' Rappr_NatoIl
      If actRecord.datoreLav_natoIl = #1/1/1900# Then strSQL = strSQL & " Rappr_NatoIl = Null," Else strSQL = strSQL & " Rappr_NatoIl = " & _db.ScriviData(actRecord.datoreLav_natoIl.ToString) & ","
      ' Rappr_NatoA
      If actRecord.datoreLav_natoA = "@@@@@" Then strSQL = strSQL & " Rappr_NatoA = Null," Else strSQL = strSQL & " Rappr_NatoA = '" & TogliApici(actRecord.datoreLav_natoA) & "',"
      ' Rif_Nome
      If actRecord.rif_nome = "@@@@@" Then strSQL = strSQL & " Rif_Nome = Null," Else strSQL = strSQL & " Rif_Nome = '" & TogliApici(actRecord.rif_nome) & "',"
      ' Rif_Indirizzo
      If actRecord.rif_indirizzo = "@@@@@" Then strSQL = strSQL & " Rif_Indirizzo = Null," Else strSQL = strSQL & " Rif_Indirizzo = '" & TogliApici(actRecord.rif_indirizzo) & "',"
      ' Rif_Telefono
      If actRecord.rif_telefono = "@@@@@" Then strSQL = strSQL & " Rif_Telefono = Null," Else strSQL = strSQL & " Rif_Telefono = '" & TogliApici(actRecord.rif_telefono) & "',"
      ' Rif_Email
      If actRecord.rif_email = "@@@@@" Then strSQL = strSQL & " Rif_Email = Null," Else strSQL = strSQL & " Rif_Email = '" & TogliApici(actRecord.rif_email) & "',"
      ' CicloProd
      If actRecord.cicloProd = "@@@@@" Then strSQL = strSQL & " CicloProd = Null," Else strSQL = strSQL & " CicloProd = '" & TogliApici(actRecord.cicloProd) & "',"
      ' Commenti
      If actRecord.commenti = "@@@@@" Then strSQL = strSQL & " Commenti = Null," Else strSQL = strSQL & " Commenti = '" & TogliApici(actRecord.commenti) & "',"
      ' Attivo
      If actRecord.attivo = "@@@@@" Then strSQL = strSQL & " Attivo = 'N'," Else strSQL = strSQL & " Attivo = '" & TogliApici(actRecord.attivo) & "',"
      'LastMod_Data
      If actRecord.mod_data = #1/1/1900# Then strSQL = strSQL & " LastMod_Data = Null," Else strSQL = strSQL & " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & ","
      ' LastMod_User
      If actRecord.mod_user = "@@@@@" Then strSQL = strSQL & " LastMod_User = Null," Else strSQL = strSQL & " LastMod_User = '" & TogliApici(actRecord.mod_user) & "',"
      ' CodClass
      If actRecord.codClass = "@@@@@" Then strSQL = strSQL & " CodClass = Null" Else strSQL = strSQL & " CodClass = '" & TogliApici(actRecord.codClass) & "'"

      ' Archive index and record code together select the row, so a code that exists only in
      ' another archive is never touched.
      strSQL = strSQL & " WHERE Archivio = " & _indiceArchivio.ToString
      strSQL = strSQL & " AND Codice = " & actRecord.codice.ToString

      ' A local transaction is opened only when the caller asks for one. Otherwise the statement
      ' runs inside whatever transaction, if any, the caller already holds.
      If flagTransazioneLoc = True Then
        ' Non ci sono transazioni attive --> begin
        _db.TransBegin(False)
        flagTransazioneExt = True
      End If

      ' The value from EseguiComando is treated as the number of rows affected.
      rec_count = _db.EseguiComando(strSQL)

      ' Zero rows means no row with this code exists in the archive. That case is handled like an
      ' error: the method's own transaction is rolled back and -1 is returned.
      If rec_count <= 0 Then
        If flagTransazioneLoc And flagTransazioneExt = True Then
          _db.TransRollBack()
          ' Clearing the flag keeps the Catch block from rolling back a second time.
          flagTransazioneExt = False
        End If
        Return -1
      End If

      ' Eventuale commit
      If flagTransazioneLoc And flagTransazioneExt = True Then
        ' The commit happens only after the statement has changed at least one row.
        _db.TransCommit()
        flagTransazioneExt = False
      End If

      ' On success the caller gets the positive row count, not the record code.
      Return rec_count

    Catch ex As Exception

      ' The exception is passed to ExceptionMessage and not rethrown, so callers see only the -1
      ' returned below.
      ExceptionMessage(ex)

      ' Eventuale rollback
      If flagTransazioneLoc And flagTransazioneExt = True Then
        ' The flag is still True here only if the exception came after TransBegin and before a
        ' commit or rollback cleared it.
        _db.TransRollBack()
      End If

    End Try

    ' This line is reached only when the Catch block has run.
    Return -1

  End Function

#End Region

#Region " Tabella Allegati Ditte "

  ''' <summary>
  ''' Classe che rappresenta il cursore estrapolato dalla tabella Allegati Ditte con una certa chiave
  ''' </summary>
  ''' <param name="codice">chiave da cercare</param>
  ''' <param name="flagDefault">TRUE per inizializzare un nuovo record</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function Table_DitteAllegati_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Ditte_Allegati

    Dim strSQL As String
    Dim cur As cursore = Nothing
    ' A fresh record is built on each call, so the caller never receives state left over from an
    ' earlier read.
    Dim actRecord As New Record_Ditte_Allegati

    Try

      ' Reset runs before the query, so any field whose column is null, or every field when no row
      ' matches, keeps the value Reset gave it according to flagDefault.
      actRecord.Reset(flagDefault)

      ' SELECT * is read by column name below, so the column order in the table does not matter
      ' here.
      strSQL = "SELECT * FROM a_Ditte_Allegati"
      strSQL = strSQL & " WHERE Archivio = " & _indiceArchivio.ToString
      strSQL = strSQL & " AND Codice = " & codice.ToString

      cur = _db.Query(strSQL)

      ' Only the current row is read; when Eof is True the reset record is returned unchanged. The
      ' caller cannot tell "not found" from "found with all columns null" except by checking
      ' fields such as codice.
      If cur.Eof = False Then

        ' Codice and Ditta are assigned straight from Valore and rely on the implicit conversion
        ' to the record's field types. LastMod_Data is converted explicitly with CDate.
        If cur("Codice").IsNull = False Then actRecord.codice = cur("Codice").Valore
        If cur("Ditta").IsNull = False Then actRecord.codDitta = cur("Ditta").Valore
        If cur("Descrizione").IsNull = False Then actRecord.descrizione = cur("Descrizione").Valore.ToString
        If cur("File").IsNull = False Then actRecord.nomeFile = cur("File").Valore.ToString
        If cur("Commenti").IsNull = False Then actRecord.commenti = cur("Commenti").Valore.ToString
        If cur("Attivo").IsNull = False Then actRecord.attivo = cur("Attivo").Valore.ToString
        If cur("LastMod_Data").IsNull = False Then actRecord.mod_data = CDate(cur("LastMod_Data").Valore)
        If cur("LastMod_User").IsNull = False Then actRecord.mod_user = cur("LastMod_User").Valore.ToString

      End If

      ' The cursor is closed on the normal path before returning; the Catch block closes it on the
      ' error path.
      cur.Chiudi()

      Return actRecord

    Catch ex As Exception

      ExceptionMessage(ex)
      ' cur is still Nothing if _db.Query threw before returning a cursor, hence the check before
      ' closing.
      If cur IsNot Nothing Then cur.Chiudi()
      ' The record is reset again so that a half-filled record is never returned after an error.
      actRecord.Reset(flagDefault)

      Return actRecord

    End Try

  End Function

  ''' <summary>
  ''' INSERT nella tabella Allegati Ditte
  ''' </summary>
  ''' <param name="actRecord">record da inserire</param>
  ''' <param name="flagTransazioneLoc"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Function Table_DitteAllegati_Insert(ByVal actRecord As Record_Ditte_Allegati, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

    Dim strSQL As String
    Dim flagTransazioneExt As Boolean = False

    ' Unlike the update methods, this one does not call DatiValidi before building the statement.
    Try

      ' Calcola il nuovo codice
      actRecord.codice = GetNewCodice("a_Ditte_Allegati")
      ' GetNewCodice supplies the code for the new row. A negative value means it failed, so the
      ' method returns -1 before building SQL or opening a transaction.
      If actRecord.codice < 0 Then Return -1

      ' Values are given positionally with no column list, so their order must follow the table's
      ' own column order: archive, code, company, then the text fields, Attivo, modification date
      ' and user. codDitta is written as a raw number with no -99 handling, and attivo is always
      ' quoted with no sentinel check.
      strSQL = "INSERT INTO a_Ditte_Allegati VALUES ("
      strSQL = strSQL & _indiceArchivio.ToString & ","
      strSQL = strSQL & actRecord.codice.ToString & ","
      strSQL = strSQL & actRecord.codDitta.ToString & ","
      ' Descrizione
      If actRecord.descrizione = "@@@@@" Then strSQL = strSQL & "Null," Else strSQL = strSQL & "'" & TogliApici(actRecord.descrizione) & "',"
      ' File
      If actRecord.nomeFile = "@@@@@" Then strSQL = strSQL & "Null," Else strSQL = strSQL & "'" & TogliApici(actRecord.nomeFile) & "',"
      ' Commenti
      If actRecord.commenti = "@@@@@" Then strSQL = strSQL & "Null," Else strSQL = strSQL & "'" & TogliApici(actRecord.commenti) & "',"
      ' Attivo
      strSQL = strSQL & "'" & TogliApici(actRecord.attivo) & "',"
      'LastMod_Data
      If actRecord.mod_data = #1/1/1900# Then strSQL = strSQL & "Null," Else strSQL = strSQL & _db.ScriviData(actRecord.mod_data.ToString) & ","
      ' LastMod_User
      If actRecord.mod_user = "@@@@@" Then strSQL = strSQL & "Null)" Else strSQL = strSQL & "'" & TogliApici(actRecord.mod_user) & "')"

      ' Transaction handling matches the update methods: begin only when flagTransazioneLoc is
      ' True, and record that in flagTransazioneExt.
      If flagTransazioneLoc = True Then
        ' Non ci sono transazioni attive --> begin
        _db.TransBegin(False)
        flagTransazioneExt = True
      End If

      ' A result of zero or less means the row was not inserted. The local transaction is rolled
      ' back and -1 returned, even though actRecord.codice already holds the generated code.
      If _db.EseguiComando(strSQL) <= 0 Then
        If flagTransazioneLoc And flagTransazioneExt = True Then
          _db.TransRollBack()
          flagTransazioneExt = False
        End If
        Return -1
      End If

      ' Eventuale commit
      If flagTransazioneLoc And flagTransazioneExt = True Then
        _db.TransCommit()
        flagTransazioneExt = False
      End If

      ' The new code is returned instead of a row count, so the caller can later read or update
      ' the inserted row.
      Return actRecord.codice

    Catch ex As Exception

      ' As in the other methods, the error is reported and swallowed, and the final Return -1
      ' follows.
      ExceptionMessage(ex)

      ' Eventuale rollback
      If flagTransazioneLoc And flagTransazioneExt = True Then
        _db.TransRollBack()
      End If

    End Try

    Return -1

  End Function

  ''' <summary>
  ''' UPDATE nella tabella Allegati Ditte
  ''' </summary>
  ''' <param name="actRecord">record da modificare</param>
  ''' <param name="flagTransazioneLoc"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Function Table_DitteAllegati_Update(ByVal actRecord As Record_Ditte_Allegati, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

    Dim strSQL As String
    Dim rec_count As Integer
    Dim flagTransazioneExt As Boolean = False

    rec_count = -1

    Try

      ' Validation comes first, and a failure returns -1 before any SQL or transaction.
      If actRecord.DatiValidi(False) = False Then
        Return -1
      End If

      ' codDitta -99 writes Null here, where the insert writes the number as it is. File is
      ' wrapped in brackets so the name is read as a column identifier. Attivo at "@@@@@" writes
      ' 'N'. LastMod_User is the last clause and carries no trailing comma.
      strSQL = "UPDATE a_Ditte_Allegati SET"
      ' Ditta
      If actRecord.codDitta = -99 Then strSQL = strSQL & " Ditta = Null," Else strSQL = strSQL & " Ditta = " & actRecord.codDitta.ToString & ","
      ' Descrizione
      If actRecord.descrizione = "@@@@@" Then strSQL = strSQL & " Descrizione = Null," Else strSQL = strSQL & " Descrizione = '" & TogliApici(actRecord.descrizione) & "',"
      ' File
      If actRecord.nomeFile = "@@@@@" Then strSQL = strSQL & " [File] = Null," Else strSQL = strSQL & " [File] = '" & TogliApici(actRecord.nomeFile) & "',"
      ' Commenti
      If actRecord.commenti = "@@@@@" Then strSQL = strSQL & " Commenti = Null," Else strSQL = strSQL & " Commenti = '" & TogliApici(actRecord.commenti) & "',"
      ' Attivo
      If actRecord.attivo = "@@@@@" Then strSQL = strSQL & " Attivo = 'N'," Else strSQL = strSQL & " Attivo = '" & TogliApici(actRecord.attivo) & "',"
      'LastMod_Data
      If actRecord.mod_data = #1/1/1900# Then strSQL = strSQL & " LastMod_Data = Null," Else strSQL = strSQL & " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & ","
      ' LastMod_User
      If actRecord.mod_user = "@@@@@" Then strSQL = strSQL & " LastMod_User = Null" Else strSQL = strSQL & " LastMod_User = '" & TogliApici(actRecord.mod_user) & "'"

      ' The same archive and code pair used by the Get method selects the row to change.
      strSQL = strSQL & " WHERE Archivio = " & _indiceArchivio.ToString
      strSQL = strSQL & " AND Codice = " & actRecord.codice.ToString

      If flagTransazioneLoc = True Then
        ' Non ci sono transazioni attive --> begin
        _db.TransBegin(False)
        flagTransazioneExt = True
      End If

      ' The affected row count decides between commit and rollback below.
      rec_count = _db.EseguiComando(strSQL)

      ' No matching row in this archive counts as failure. The local transaction is rolled back
      ' and -1 returned.
      If rec_count <= 0 Then
        If flagTransazioneLoc And flagTransazioneExt = True Then
          _db.TransRollBack()
          flagTransazioneExt = False
        End If
        Return -1
      End If

      ' Eventuale commit
      If flagTransazioneLoc And flagTransazioneExt = True Then
        ' The commit happens only after a successful update, and only for a transaction this call
        ' opened.
        _db.TransCommit()
        flagTransazioneExt = False
      End If

      ' The positive row count is returned to the caller.
      Return rec_count

    Catch ex As Exception

      ExceptionMessage(ex)

      ' Eventuale rollback
      If flagTransazioneLoc And flagTransazioneExt = True Then
        ' The rollback runs only if this call opened the transaction and it was not yet finished.
        _db.TransRollBack()
      End If

    End Try

    ' This line is reached only after an exception.
    Return -1

  End Function

#End Region

#Region " Tabella Gruppi Ditte "

  ''' <summary>
  ''' Classe che rappresenta il cursore estrapolato dalla tabella Gruppi Ditte con una certa chiave
  ''' </summary>
  ''' <param name="codice">chiave da cercare</param>
  ''' <param name="flagDefault">TRUE per inizializzare un nuovo record</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Function Table_DitteGruppi_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Ditte_Gruppi

    Dim strSQL As String
    Dim cur As cursore = Nothing
    ' A new record is built per call and reset below, so missing or null columns keep the values
    ' Reset chose.
    Dim actRecord As New Record_Ditte_Gruppi

    Try

      ' flagDefault is passed to Reset twice, here and in the Catch block, so the error result
      ' matches the "not found" result.
      actRecord.Reset(flagDefault)

      strSQL = "SELECT * FROM a_Ditte_Gruppi"
      strSQL = strSQL & " WHERE Archivio = " & _indiceArchivio.ToString
      strSQL = strSQL & " AND Codice = " & codice.ToString

      ' As with the attachments table, only the first row the cursor returns is read.
      cur = _db.Query(strSQL)

      If cur.Eof = False Then

        If cur("Codice").IsNull = False Then actRecord.codice = cur("Codice").Valore
        If cur("Ditta").IsNull = False Then actRecord.codDitta = cur("Ditta").Valore
        If cur("Gruppo").IsNull = False Then actRecord.gruppo = cur("Gruppo").Valore.ToString
        ' The loop maps the numbered columns to the zero-based array: i = 1 reads Esame_1 into
        ' esami(0), and i = 12 reads Esame_12 into esami(11). esami must hold at least 12 entries
        ' after Reset; otherwise the index throws and the Catch block returns a reset record.
        For i As Integer = 1 To 12
          If cur("Esame_" & i.ToString).IsNull = False Then actRecord.esami(i - 1) = cur("Esame_" & i.ToString).Valore.ToString
        Next
        If cur("Periodo").IsNull = False Then actRecord.periodo = cur("Periodo").Valore
        ' periodo and dataInizio are taken straight from Valore with implicit conversion, while
        ' LastMod_Data goes through CDate.
        If cur("DataInizio").IsNull = False Then actRecord.dataInizio = cur("DataInizio").Valore
        If cur("Commenti").IsNull = False Then actRecord.commenti = cur("Commenti").Valore.ToString
        If cur("Attivo").IsNull = False Then actRecord.attivo = cur("Attivo").Valore.ToString
        If cur("LastMod_Data").IsNull = False Then actRecord.mod_data = CDate(cur("LastMod_Data").Valore)
        If cur("LastMod_User").IsNull = False Then actRecord.mod_user = cur("LastMod_User").Valore.ToString

      End If

      ' The cursor is closed before the filled record is returned.
      cur.Chiudi()

      Return actRecord

    Catch ex As Exception

      ExceptionMessage(ex)
      ' cur is Nothing if the query itself threw, so the close is guarded.
      If cur IsNot Nothing Then cur.Chiudi()
      ' The record is reset again so no partial values from a half-read row reach the caller.
      actRecord.Reset(flagDefault)

      Return actRecord

    End Try

  End Function

#End Region

End Class
