' Reads and inserts rows of the a_Ditte table, always limited to the current archive through
' _indiceArchivio and run on the shared _db object. Table_Ditte_Get builds a SELECT on archive and
' code and copies each non-null column into a Record_Ditte. When nothing matches or an error
' occurs, it returns a reset record instead. Table_Ditte_Insert first gets a new code from
' GetNewCodice, then builds a positional INSERT in which marker values become Null or fixed
' defaults. It can wrap that single statement in its own transaction. Both methods pass exceptions
' to ExceptionMessage and return a fallback value instead of rethrowing.
Imports LR

Partial Public Class DbArchivio

    ''' <summary>
    ''' Returns the company with the given code in the current archive. flagDefault goes straight to
    ''' Reset, both before filling and again on failure, so the caller decides what an empty record
    ''' looks like. When no row matches, the result is only the reset record, with no field taken
    ''' from the database.
    ''' </summary>
    Public Function Table_Ditte_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Ditte
        ' objRec is assigned to the result on both the normal path and the Catch path, so callers
        ' always get a record object back rather than Nothing.
        Dim objRec As New Record_Ditte
        Dim objRs As cursore = Nothing
        Dim strSql As String

        Try
            ' Reset runs first so that every column left Null in the row keeps the value Reset
            ' gives it.
            objRec.Reset(flagDefault)

            ' The archive filter keeps the lookup inside the archive this instance works on. With
            ' archive 2 and codice 17 the text becomes SELECT * FROM a_Ditte WHERE Archivio = 2
            ' AND Codice = 17, and since only integers are concatenated no quoting is needed.
            strSql = "SELECT * FROM a_Ditte"
            strSql = strSql & " WHERE Archivio = " & _indiceArchivio.ToString
            strSql = strSql & " AND Codice = " & codice.ToString

            ' The cursor returned here is what every field read below uses, and it must be closed
            ' on both the normal and the error path.
            objRs = _db.Query(strSql)

            ' Only the current row is read, so if several rows matched, the first one the cursor
            ' gives wins. On an empty result the record keeps its reset values.
            If Not objRs.Eof Then
                ' Each column is checked with IsNull before conversion, so a Null column leaves
                ' the field at its reset value. Numeric columns go through CInt, which throws on
                ' text that is not a number; that lands in the Catch and the whole record is
                ' reset.
                If Not objRs.Campi("Codice").IsNull Then objRec.codice = CInt(objRs.Campi("Codice").Valore)
                If Not objRs.Campi("RagSoc").IsNull Then objRec.ragSoc = objRs.Campi("RagSoc").Valore.ToString
                If Not objRs.Campi("Codifica").IsNull Then objRec.codifica = objRs.Campi("Codifica").Valore.ToString
                If Not objRs.Campi("CodClass").IsNull Then objRec.codClass = objRs.Campi("CodClass").Valore.ToString
                If Not objRs.Campi("CF").IsNull Then objRec.cf = objRs.Campi("CF").Valore.ToString
                If Not objRs.Campi("PI").IsNull Then objRec.pi = objRs.Campi("PI").Valore.ToString
                If Not objRs.Campi("Livello").IsNull Then objRec.livello = CInt(objRs.Campi("Livello").Valore)
                If Not objRs.Campi("CodPadre").IsNull Then objRec.codPadre = CInt(objRs.Campi("CodPadre").Valore)
                If Not objRs.Campi("S_Indirizzo").IsNull Then objRec.s_indirizzo = objRs.Campi("S_Indirizzo").Valore.ToString
                If Not objRs.Campi("S_Comune").IsNull Then objRec.s_comune = objRs.Campi("S_Comune").Valore.ToString
                If Not objRs.Campi("S_Provincia").IsNull Then objRec.s_provincia = objRs.Campi("S_Provincia").Valore.ToString
                If Not objRs.Campi("S_CAP").IsNull Then objRec.s_cap = objRs.Campi("S_CAP").Valore.ToString
                If Not objRs.Campi("S_Telefono").IsNull Then objRec.s_telefono = objRs.Campi("S_Telefono").Valore.ToString
                If Not objRs.Campi("S_Fax").IsNull Then objRec.s_fax = objRs.Campi("S_Fax").Valore.ToString
                If Not objRs.Campi("S_CodIstat").IsNull Then objRec.s_codIstat = objRs.Campi("S_CodIstat").Valore.ToString
                If Not objRs.Campi("S_Email").IsNull Then objRec.s_email = objRs.Campi("S_Email").Valore.ToString
                If Not objRs.Campi("UL_Descrizione").IsNull Then objRec.ul_descrizione = objRs.Campi("UL_Descrizione").Valore.ToString
                If Not objRs.Campi("UL_Indirizzo").IsNull Then objRec.ul_indirizzo = objRs.Campi("UL_Indirizzo").Valore.ToString
                If Not objRs.Campi("UL_Comune").IsNull Then objRec.ul_comune = objRs.Campi("UL_Comune").Valore.ToString
                If Not objRs.Campi("UL_Provincia").IsNull Then objRec.ul_provincia = objRs.Campi("UL_Provincia").Valore.ToString
                If Not objRs.Campi("UL_CAP").IsNull Then objRec.ul_cap = objRs.Campi("UL_CAP").Valore.ToString
                If Not objRs.Campi("UL_Telefono").IsNull Then objRec.ul_telefono = objRs.Campi("UL_Telefono").Valore.ToString
                If Not objRs.Campi("UL_Fax").IsNull Then objRec.ul_fax = objRs.Campi("UL_Fax").Valore.ToString
                If Not objRs.Campi("UL_CodIstat").IsNull Then objRec.ul_codIstat = objRs.Campi("UL_CodIstat").Valore.ToString
                If Not objRs.Campi("UL_ASL").IsNull Then objRec.ul_asl = objRs.Campi("UL_ASL").Valore.ToString
                If Not objRs.Campi("UL_Email").IsNull Then objRec.ul_email = objRs.Campi("UL_Email").Valore.ToString
                ' Column and field names do not always line up here: U_PEC fills ul_pec and
                ' U_CodDest fills ul_codice_dest. Anyone tracing a column must look at this
                ' mapping rather than match names.
                If Not objRs.Campi("U_PEC").IsNull Then objRec.ul_pec = objRs.Campi("U_PEC").Valore.ToString
                If Not objRs.Campi("U_CodDest").IsNull Then objRec.ul_codice_dest = objRs.Campi("U_CodDest").Valore.ToString
                If Not objRs.Campi("CodIstat").IsNull Then objRec.codIstat = objRs.Campi("CodIstat").Valore.ToString
                If Not objRs.Campi("Lavorazione").IsNull Then objRec.lavorazione = objRs.Campi("Lavorazione").Valore.ToString
                If Not objRs.Campi("VoceINAIL").IsNull Then objRec.voceInail = objRs.Campi("VoceINAIL").Valore.ToString
                If Not objRs.Campi("Ateco").IsNull Then objRec.ateco = objRs.Campi("Ateco").Valore.ToString
                If Not objRs.Campi("Med_Nome").IsNull Then objRec.med_nome = objRs.Campi("Med_Nome").Valore.ToString
                If Not objRs.Campi("Med_Indirizzo").IsNull Then objRec.med_indirizzo = objRs.Campi("Med_Indirizzo").Valore.ToString
                If Not objRs.Campi("Med_Telefono").IsNull Then objRec.med_telefono = objRs.Campi("Med_Telefono").Valore.ToString
                If Not objRs.Campi("Med_Email").IsNull Then objRec.med_email = objRs.Campi("Med_Email").Valore.ToString
                If Not objRs.Campi("Med_CF").IsNull Then objRec.med_cf = objRs.Campi("Med_CF").Valore.ToString
                ' Date columns are converted with CDate, so a stored value that cannot be read as
                ' a date raises an exception. That sends the method to the Catch, which discards
                ' every field already copied.
                If Not objRs.Campi("Med_DataNasc").IsNull Then objRec.med_dataNasc = CDate(objRs.Campi("Med_DataNasc").Valore)
                If Not objRs.Campi("Med_LuogoNasc").IsNull Then objRec.med_luogoNasc = objRs.Campi("Med_LuogoNasc").Valore.ToString
                If Not objRs.Campi("Visite_Inizio").IsNull Then objRec.visite_inizio = CDate(objRs.Campi("Visite_Inizio").Valore)
                ' Visite_Periodo is narrowed with CShort, so a stored value outside the Short
                ' range of -32768 to 32767 throws and ends in the reset record.
                If Not objRs.Campi("Visite_Periodo").IsNull Then objRec.visite_periodo = CShort(objRs.Campi("Visite_Periodo").Valore)
                If Not objRs.Campi("Visite_Complete").IsNull Then objRec.visite_complete = objRs.Campi("Visite_Complete").Valore.ToString
                ' The DatoreLav column is stored in the RSPP field, while the datoreLav_* fields
                ' are filled from the Rappr_* columns. Table_Ditte_Insert places RSPP directly
                ' before the datoreLav_* values in its positional list.
                If Not objRs.Campi("DatoreLav").IsNull Then objRec.RSPP = objRs.Campi("DatoreLav").Valore.ToString
                If Not objRs.Campi("Rappr_Nome").IsNull Then objRec.datoreLav_nome = objRs.Campi("Rappr_Nome").Valore.ToString
                If Not objRs.Campi("Rappr_Indirizzo").IsNull Then objRec.datoreLav_indirizzo = objRs.Campi("Rappr_Indirizzo").Valore.ToString
                If Not objRs.Campi("Rappr_Qualifica").IsNull Then objRec.datoreLav_qualifica = objRs.Campi("Rappr_Qualifica").Valore.ToString
                If Not objRs.Campi("Rappr_NatoIl").IsNull Then objRec.datoreLav_natoIl = CDate(objRs.Campi("Rappr_NatoIl").Valore)
                If Not objRs.Campi("Rappr_NatoA").IsNull Then objRec.datoreLav_natoA = objRs.Campi("Rappr_NatoA").Valore.ToString
                If Not objRs.Campi("Rif_Nome").IsNull Then objRec.rif_nome = objRs.Campi("Rif_Nome").Valore.ToString
                If Not objRs.Campi("Rif_Indirizzo").IsNull Then objRec.rif_indirizzo = objRs.Campi("Rif_Indirizzo").Valore.ToString
                If Not objRs.Campi("Rif_Telefono").IsNull Then objRec.rif_telefono = objRs.Campi("Rif_Telefono").Valore.ToString
                If Not objRs.Campi("Rif_Email").IsNull Then objRec.rif_email = objRs.Campi("Rif_Email").Valore.ToString
                If Not objRs.Campi("CicloProd").IsNull Then objRec.cicloProd = objRs.Campi("CicloProd").Valore.ToString
                If Not objRs.Campi("Commenti").IsNull Then objRec.commenti = objRs.Campi("Commenti").Valore.ToString
                If Not objRs.Campi("Attivo").IsNull Then objRec.attivo = objRs.Campi("Attivo").Valore.ToString
                ' LastMod_Data and LastMod_User come back as mod_data and mod_user; this method
                ' only reads them.
                If Not objRs.Campi("LastMod_Data").IsNull Then objRec.mod_data = CDate(objRs.Campi("LastMod_Data").Valore)
                If Not objRs.Campi("LastMod_User").IsNull Then objRec.mod_user = objRs.Campi("LastMod_User").Valore.ToString
            End If

            ' The cursor is closed only after all fields are copied, since every Campi read above
            ' goes through it.
            objRs.Chiudi()

            Table_Ditte_Get = objRec

        Catch ex As Exception
            ' On any exception the message goes to ExceptionMessage and the cursor is closed if
            ' Query had returned one.
            ExceptionMessage(ex)
            If objRs IsNot Nothing Then objRs.Chiudi()
            ' Resetting again discards fields copied before the failing column. For example, if
            ' Med_DataNasc fails after RagSoc and CF were set, those two go back to their reset
            ' values, so a half-filled record is not returned.
            objRec.Reset(flagDefault)
            Table_Ditte_Get = objRec
        End Try
    End Function
    ''' <summary>
    ''' Inserts actRecord as a new company in the current archive and returns its new code. It
    ''' returns -1 when no code could be obtained, when the statement affected no rows or when an
    ''' exception was raised. With flagTransazioneLoc True the insert runs in a transaction opened
    ''' and ended here; with the default False no transaction call is made.
    ''' </summary>
    Public Function Table_Ditte_Insert(ByVal actRecord As Record_Ditte, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim strSql As String
        Dim flagErr As Boolean = False

        Try
            ' The code is assigned to actRecord before the SQL is built because it is both part of
            ' the VALUES list and the value returned on success.
            actRecord.codice = Me.GetNewCodice("a_Ditte")
            ' A negative code from GetNewCodice is taken as failure, and the method returns -1
            ' before any SQL is built or run, so no transaction is opened either.
            If actRecord.codice < 0 Then
                Table_Ditte_Insert = -1
                Exit Function
            End If

            ' The INSERT names no columns, so the values must follow the column order of a_Ditte
            ' exactly and match its column count. This order differs from the read order in
            ' Table_Ditte_Get: CodClass, S_Email, UL_Email, U_PEC and U_CodDest come last here.
            ' Adding or moving a table column means changing this sequence.
            strSql = "INSERT INTO a_Ditte VALUES ("
            ' The archive index and the new code are the first two values, both unquoted integers.
            strSql = strSql & _indiceArchivio.ToString & ","
            strSql = strSql & actRecord.codice.ToString & ","
            ' Throughout this list, @@@@@ in a string field means no value and becomes SQL Null.
            ' Any other text passes through TogliApici and is wrapped in single quotes. For
            ' example, ragSoc @@@@@ with archive 2 and code 17 starts the statement as INSERT INTO
            ' a_Ditte VALUES (2,17,Null,
            If actRecord.ragSoc = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ragSoc) & "',"
            End If
            If actRecord.codifica = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.codifica) & "',"
            End If
            If actRecord.cf = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.cf) & "',"
            End If
            If actRecord.pi = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.pi) & "',"
            End If
            ' Numeric fields use -99 as their no-value marker, but they are not written as Null.
            ' livello -99 becomes 3 and codPadre -99 becomes 0, so a record with livello -99 and
            ' codPadre 5 adds 3,5, to the list.
            If actRecord.livello = -99 Then
                strSql = strSql & "3,"
            Else
                strSql = strSql & actRecord.livello.ToString & ","
            End If
            If actRecord.codPadre = -99 Then
                strSql = strSql & "0,"
            Else
                strSql = strSql & actRecord.codPadre.ToString & ","
            End If
            If actRecord.s_indirizzo = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_indirizzo) & "',"
            End If
            If actRecord.s_comune = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_comune) & "',"
            End If
            If actRecord.s_provincia = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_provincia) & "',"
            End If
            If actRecord.s_cap = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_cap) & "',"
            End If
            If actRecord.s_telefono = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_telefono) & "',"
            End If
            If actRecord.s_fax = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_fax) & "',"
            End If
            If actRecord.s_codIstat = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_codIstat) & "',"
            End If
            If actRecord.ul_descrizione = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_descrizione) & "',"
            End If
            If actRecord.ul_indirizzo = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_indirizzo) & "',"
            End If
            If actRecord.ul_comune = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_comune) & "',"
            End If
            If actRecord.ul_provincia = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_provincia) & "',"
            End If
            If actRecord.ul_cap = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_cap) & "',"
            End If
            If actRecord.ul_telefono = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_telefono) & "',"
            End If
            If actRecord.ul_fax = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_fax) & "',"
            End If
            If actRecord.ul_codIstat = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_codIstat) & "',"
            End If
            If actRecord.ul_asl = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_asl) & "',"
            End If
            If actRecord.codIstat = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.codIstat) & "',"
            End If
            If actRecord.lavorazione = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.lavorazione) & "',"
            End If
            If actRecord.voceInail = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.voceInail) & "',"
            End If
            If actRecord.ateco = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ateco) & "',"
            End If
            If actRecord.med_nome = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.med_nome) & "',"
            End If
            If actRecord.med_indirizzo = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.med_indirizzo) & "',"
            End If
            If actRecord.med_telefono = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.med_telefono) & "',"
            End If
            If actRecord.med_email = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.med_email) & "',"
            End If
            If actRecord.med_cf = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.med_cf) & "',"
            End If
            ' Dates use 1/1/1900 as the no-value marker and become Null. Any other date is turned
            ' into text with ToString and handed to _db.ScriviData, whose result is appended as
            ' is, with no quotes added here.
            If actRecord.med_dataNasc = #1/1/1900# Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & _db.ScriviData(actRecord.med_dataNasc.ToString) & ","
            End If
            If actRecord.med_luogoNasc = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.med_luogoNasc) & "',"
            End If
            If actRecord.visite_inizio = #1/1/1900# Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & _db.ScriviData(actRecord.visite_inizio.ToString) & ","
            End If
            ' A visite_periodo of -99 is stored as 0, and just below, a visite_complete of @@@@@
            ' is stored as 'N' rather than Null, so these two columns always receive a value.
            If actRecord.visite_periodo = -99 Then
                strSql = strSql & "0,"
            Else
                strSql = strSql & actRecord.visite_periodo.ToString & ","
            End If
            If actRecord.visite_complete = "@@@@@" Then
                strSql = strSql & "'N',"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.visite_complete) & "',"
            End If
            If actRecord.RSPP = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.RSPP) & "',"
            End If
            If actRecord.datoreLav_nome = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.datoreLav_nome) & "',"
            End If
            If actRecord.datoreLav_indirizzo = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.datoreLav_indirizzo) & "',"
            End If
            If actRecord.datoreLav_qualifica = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.datoreLav_qualifica) & "',"
            End If
            If actRecord.datoreLav_natoIl = #1/1/1900# Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & _db.ScriviData(actRecord.datoreLav_natoIl.ToString) & ","
            End If
            If actRecord.datoreLav_natoA = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.datoreLav_natoA) & "',"
            End If
            If actRecord.rif_nome = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.rif_nome) & "',"
            End If
            If actRecord.rif_indirizzo = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.rif_indirizzo) & "',"
            End If
            If actRecord.rif_telefono = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.rif_telefono) & "',"
            End If
            If actRecord.rif_email = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.rif_email) & "',"
            End If
            If actRecord.cicloProd = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.cicloProd) & "',"
            End If
            If actRecord.commenti = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.commenti) & "',"
            End If
            ' attivo is the one text field with no @@@@@ check, so whatever it holds is always
            ' written as a quoted string.
            strSql = strSql & "'" & TogliApici(actRecord.attivo) & "',"
            If actRecord.mod_data = #1/1/1900# Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.mod_user) & "',"
            End If
            If actRecord.codClass = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.codClass) & "',"
            End If
            If actRecord.s_email = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.s_email) & "',"
            End If
            If actRecord.ul_email = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_email) & "',"
            End If
            If actRecord.ul_pec = "@@@@@" Then
                strSql = strSql & "Null,"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_pec) & "',"
            End If
            ' ul_codice_dest is the last value, so both branches close the parenthesis instead of
            ' adding a comma. A new trailing column would need this closing bracket moved.
            If actRecord.ul_codice_dest = "@@@@@" Then
                strSql = strSql & "Null)"
            Else
                strSql = strSql & "'" & TogliApici(actRecord.ul_codice_dest) & "')"
            End If

            ' flagErr records that this method has opened a transaction that is still pending. It
            ' is set only after TransBegin, so an exception while building the SQL above does not
            ' lead to a rollback.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagErr = True
            End If
            ' A return of zero or less from EseguiComando counts as failure, and any local
            ' transaction is rolled back and flagErr cleared before returning -1. Without a local
            ' transaction nothing is undone here, and any transaction the caller opened is left to
            ' the caller.
            If _db.EseguiComando(strSql) <= 0 Then
                If flagTransazioneLoc And flagErr Then
                    _db.TransRollBack()
                    flagErr = False
                End If
                Table_Ditte_Insert = -1
                Exit Function
            End If
            ' flagErr is cleared after commit, so the Catch does not roll back work that is
            ' already committed.
            If flagTransazioneLoc And flagErr Then
                _db.TransCommit()
                flagErr = False
            End If

            ' On success the result is the code from GetNewCodice, for example 17, which the
            ' caller can pass to Table_Ditte_Get to read the row back.
            Table_Ditte_Insert = actRecord.codice

        Catch ex As Exception
            ExceptionMessage(ex)
            ' The rollback runs only while flagErr is still set, so a transaction already
            ' committed or rolled back above is not ended again here.
            If flagTransazioneLoc And flagErr Then
                _db.TransRollBack()
            End If
            Table_Ditte_Insert = -1
        End Try
    End Function

End Class
