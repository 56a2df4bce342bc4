''' <summary>
''' Modal input dialog used by the Input* helpers of FunzioniLoc, told apart by tipoInput: "anno",
''' "annonext", "annomese", "annomesenext", "dataInizio", "intervallo", "relazione",
''' "elencoEsposti", "editSemaforo", "export" and "exportStat". inputAnnullato stays True unless
''' the user confirms.
''' </summary>
Public Class InputDati

  ''' <summary>
  ''' Chooses which controls Load shows and which public fields ButtonOK_Click fills; an unknown
  ''' value leaves every optional group hidden and only sets the dates on OK.
  ''' </summary>
  Public tipoInput As String = ""
  ''' <summary>
  ''' Callers read this after ShowDialog. Only ButtonOK_Click sets it False, just before closing, so
  ''' closing the window any other way counts as cancelled.
  ''' </summary>
  Public inputAnnullato As Boolean = True
  Public anno As Integer = 0
  Public mese As Integer = 0
  Public dataInizio As DateTime = #1/1/1900#
  Public dataFine As DateTime = #1/1/1900#
  Public diffData As Integer = 0              'scarto in giorni della data proposta rispetto a oggi
  Public gruppoFlag As Boolean() = Nothing
  Public rischio As String = ""
  Public codice As Integer = 0
  Public subCodice As Integer = 0
  Public tipoModificaDati As Integer = 2      '0 disattiva, 1 elimina, 2 lascia invariati

  Private Sub InputDati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim flagAnno As Boolean = False
    Dim flagDate As Boolean = False
    Dim numFlag As Integer = 0
    Dim numRadio As Integer = 0
    Try
      ColoraForm(Me)
      ButtonOK.Text = systemDB.get_VociLingua(9999, ButtonOK.Text)
      ButtonAnnulla.Text = systemDB.get_VociLingua(2031, ButtonAnnulla.Text)
      LabelDataInizio.Text = systemDB.get_VociLingua(9999, LabelDataInizio.Text)
      LabelDataFine.Text = systemDB.get_VociLingua(9999, LabelDataFine.Text)
      DateTimePickerInizio.Value = Now.Date
      DateTimePickerFine.Value = Now.Date
      ' A negative diffData moves the proposed start back and a positive one moves the end
      ' forward: -30 proposes from 30 days ago to today.
      If diffData < 0 Then DateTimePickerInizio.Value = Now.Date.AddDays(diffData)
      If diffData > 0 Then DateTimePickerFine.Value = Now.Date.AddDays(diffData)

      ' Each case sets the title and its own data, and records what to show through flagAnno,
      ' flagDate, numFlag and numRadio; visibility is applied once after the Select.
      Select Case tipoInput
        Case "anno", "annonext", "annomese", "annomesenext"
          flagAnno = True
          Me.Text = systemDB.VociLingua(9999, "Selezione periodo")
          LabelAnno.Text = systemDB.VociLingua(9999, If(tipoInput.StartsWith("annomese"), "Anno e mese", "Anno"))
          ' The table name is built from the type: "annomesenext" reads "ElencoMesi_next" and
          ' "anno" reads "ElencoAnni". ButtonOK_Click decodes the Codice values of these tables.
          ComboBoxAnno.DataSource = archivioDB.GetDataTable(If(tipoInput.StartsWith("annomese"), "ElencoMesi", "ElencoAnni") & If(tipoInput.EndsWith("next"), "_next", ""))
          ComboBoxAnno.DisplayMember = "Descrizione"
          ComboBoxAnno.ValueMember = "Codice"
        Case "dataInizio"
          Me.Text = systemDB.VociLingua(9999, "Data di inizio")
          ' Here diffData moves the start picker in either direction, replacing the value set
          ' above.
          DateTimePickerInizio.Value = Now.Date.AddDays(diffData)
          LabelDataInizio.Visible = True
          DateTimePickerInizio.Visible = True
          flagDate = False
        Case "intervallo"
          Me.Text = systemDB.VociLingua(9999, "Intervallo di date")
          flagDate = True
        Case "relazione"
          Me.Text = systemDB.VociLingua(4408, "Relazione")
          ' Proposed period: the previous calendar year.
          DateTimePickerInizio.Value = New Date(Now.Year - 1, 1, 1)
          DateTimePickerFine.Value = New Date(Now.Year - 1, 12, 31)
          flagDate = True
          ' All nine chapter boxes start checked; ButtonOK_Click copies their state into
          ' gruppoFlag.
          numFlag = 9
          For i As Integer = 0 To 8
            Flag(i).Text = systemDB.VociLinguaElenco("CapitoliRelazione", i)
            Flag(i).Checked = True
          Next
        Case "exportStat"
          Me.Text = systemDB.VociLingua(9999, "Esportazione statistica")
          flagDate = True
          ' Only CheckBox1 to CheckBox3 are shown, but gruppoFlag still receives nine entries, the
          ' rest taken from the hidden boxes.
          numFlag = 3
          CheckBox1.Text = systemDB.VociLingua(9999, "Ometti il nome dei lavoratori")
          CheckBox2.Text = systemDB.VociLingua(9999, "Solo lavoratori attivi")
          CheckBox3.Text = systemDB.VociLingua(9999, "Solo ultima visita")
        Case "elencoEsposti"
          Me.Text = systemDB.VociLingua(4545, "Elenco degli Esposti")
          ' No radio button is checked by this code; on OK an empty risk text without radio 1 or 2
          ' keeps the dialog open.
          numRadio = 3
          RadioButton1.Text = systemDB.VociLingua(5432, "Esp. a cancerogeni")
          RadioButton2.Text = systemDB.VociLingua(5433, "Esp. a chimici")
          RadioButton3.Text = systemDB.VociLingua(4546, "Rischio")
          TextBoxRischio.Visible = True
          ButtonLookupRischio.Visible = True
        Case "export"
          Me.Text = systemDB.VociLingua(9999, "Dati esportati nell'archivio corrente")
          numRadio = 3
          RadioButton1.Text = systemDB.VociLingua(9999, "Rimuovere")
          RadioButton2.Text = systemDB.VociLingua(9999, "Eliminare")
          RadioButton3.Text = systemDB.VociLingua(9999, "Lasciare invariati")
          RadioButton3.Checked = True
        Case "editSemaforo"
          Me.Text = systemDB.VociLingua(9999, "Descrizione semaforo")
          LabelTesto.Visible = True
          TextBoxTesto.Visible = True
          ' subCodice counts from 1: light 1 reads semaforoDescr(0).
          TextBoxTesto.Text = archivioDB.Table_Lav_Get(codice, False).semaforoDescr(subCodice - 1)
      End Select

      LabelAnno.Visible = flagAnno
      ComboBoxAnno.Visible = flagAnno
      ' For "dataInizio" the start picker stays as its case set it, since neither branch touches
      ' it, while the end picker is hidden below.
      If flagDate Then
        LabelDataInizio.Visible = True
        DateTimePickerInizio.Visible = True
        LabelDataFine.Visible = True
        DateTimePickerFine.Visible = True
      ElseIf tipoInput <> "dataInizio" Then
        LabelDataInizio.Visible = False
        DateTimePickerInizio.Visible = False
      End If
      If Not flagDate Then
        LabelDataFine.Visible = False
        DateTimePickerFine.Visible = False
      End If
      If tipoInput <> "editSemaforo" Then
        LabelTesto.Visible = False
        TextBoxTesto.Visible = False
      End If
      If tipoInput <> "elencoEsposti" Then
        TextBoxRischio.Visible = False
        ButtonLookupRischio.Visible = False
      End If
      ' A box is shown only when its index is below numFlag: 9 shows all, 3 shows CheckBox1 to
      ' CheckBox3, 0 shows none.
      For i As Integer = 0 To 8
        Flag(i).Visible = i < numFlag
      Next
      RadioButton1.Visible = numRadio > 0
      RadioButton2.Visible = numRadio > 0
      RadioButton3.Visible = numRadio > 0
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Maps 0 to 8 onto CheckBox1 to CheckBox9, building the array on each call; any other index
  ''' throws IndexOutOfRangeException.
  ''' </summary>
  Private Function Flag(ByVal i As Integer) As CheckBox
    Return New CheckBox() {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9}(i)
  End Function

  Private Sub ButtonLookupRischio_Click(sender As Object, e As EventArgs) Handles ButtonLookupRischio.Click
    Dim res As resCascata
    Try
      ' An esito of 0 counts as a chosen entry; its text fills the risk box and the third radio is
      ' selected so that OK uses the typed risk.
      res = goCascata(TipoCascata.R, "", "5", False)
      If res.esito = 0 Then
        TextBoxRischio.Text = res.testo
        RadioButton3.Checked = True
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Any Exit Sub below leaves the dialog open with inputAnnullato still True, so the user can
  ''' correct the input and press OK again.
  ''' </summary>
  Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
    Try
      dataInizio = DateTimePickerInizio.Value.Date
      dataFine = DateTimePickerFine.Value.Date
      Select Case tipoInput
        Case "anno", "annonext"
          If ComboBoxAnno.SelectedValue Is Nothing Then Exit Sub
          anno = CInt(ComboBoxAnno.SelectedValue)
        Case "annomese", "annomesenext"
          If ComboBoxAnno.SelectedValue Is Nothing Then Exit Sub
          ' The code packs year and month as yyyymm: 202403 gives anno 2024 and mese 3.
          anno = CInt(ComboBoxAnno.SelectedValue) \ 100
          mese = CInt(ComboBoxAnno.SelectedValue) Mod 100
        Case "intervallo", "relazione", "exportStat"
          If dataFine < dataInizio Then
            Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Intervallo di date non valido"))
            Exit Sub
          End If
          ' gruppoFlag always gets nine entries, one per check box, whether or not the box was
          ' shown.
          ReDim gruppoFlag(8)
          For i As Integer = 0 To 8
            gruppoFlag(i) = Flag(i).Checked
          Next
        Case "elencoEsposti"
          If RadioButton1.Checked Then
            rischio = "isCancerogeno"
          ElseIf RadioButton2.Checked Then
            rischio = "isChimico"
          Else
            rischio = TextBoxRischio.Text.Trim
          End If
          If rischio = "" Then Exit Sub
        Case "export"
          ' When neither of the first two radios is checked the result falls back to 2.
          If RadioButton1.Checked Then tipoModificaDati = 0 Else If RadioButton2.Checked Then tipoModificaDati = 1 Else tipoModificaDati = 2
        Case "editSemaforo"
          ' The dialog saves the description of light subCodice of worker codice by itself.
          Dim rec As Record_Lav = archivioDB.Table_Lav_Get(codice, False)
          rec.semaforoDescr(subCodice - 1) = TextBoxTesto.Text.Trim
          ' Only a negative result counts as failure and keeps the dialog open; 0 and above let it
          ' close as confirmed.
          If archivioDB.Table_Lav_Update(rec, True) < 0 Then
            Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
            Exit Sub
          End If
      End Select
      inputAnnullato = False
      Me.Close()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ButtonAnnulla_Click(sender As Object, e As EventArgs) Handles ButtonAnnulla.Click
    inputAnnullato = True
    Me.Close()
  End Sub

End Class
