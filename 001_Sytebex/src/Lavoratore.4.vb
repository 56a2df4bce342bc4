' Puts localized text on the worker form and handles its menu and toolstrip commands. LeggiLabel
' sets captions and tooltips for the menus, toolstrip, header labels, tabs and per-tab buttons by
' calling systemDB.VociLingua with a numeric key and either the control's current text or an
' Italian literal. The Documento handlers deactivate or reactivate the current worker through
' archivioDB.Ri_Dis_Attiva and refresh the form only when a row changed. The Stampe handlers call
' stampaSingola. The Utilità handlers wrap codiceLavoratore in a one-element list and open
' programming, performed-service lists or attachments. The handlers share codiceLavoratore and
' test actUser.Tipo against Amministratore_Light before restricted actions.
Imports System.Drawing.Imaging
Imports GestioneDB
Imports System.Windows.Forms.DataVisualization.Charting

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms

Partial Public Class Lavoratore
  Inherits System.Windows.Forms.Form

  'Inizializzazione modulo
  Private Sub LeggiLabel()
    ' One Try covers every assignment, so an exception on any control stops the rest. Controls
    ' already handled keep their new text, later ones keep their designer text, and the error goes
    ' to ExceptionMessage.
    Try
      ' The form title passes a fixed literal rather than the current Me.Text, so the designer
      ' caption does not take part here.
      Me.Text = systemDB.VociLingua(4267, "Lavoratore")
      'Menù Principale
      'Documento
      mnuDocumento.Text = systemDB.VociLingua(5581, mnuDocumento.Text) 'Documento
      mnuDocumento_Rimuovi.Text = systemDB.VociLingua(1045, mnuDocumento_Rimuovi.Text) '"&Rimuovi"
      mnuDocumento_Ripristina.Text = systemDB.VociLingua(1046, mnuDocumento_Ripristina.Text) '"R&ipristina"

      mnuDocumento_Esci.Text = systemDB.VociLingua(3634, mnuDocumento_Esci.Text) '"E&sci"

      'Stampe
      mnuStampe.Text = systemDB.VociLingua(1021, mnuStampe.Text) 'Stampe
      ' These print entries all use key 9999 and differ in the call only by the current text each
      ' one passes as the second argument.
      mnuStampe_Certificato.Text = systemDB.VociLingua(9999, mnuStampe_Certificato.Text)
      mnuStampe_DOSP.Text = systemDB.VociLingua(9999, mnuStampe_DOSP.Text)
      mnuStampe_UltimaVisita.Text = systemDB.VociLingua(9999, mnuStampe_UltimaVisita.Text)
      mnuStampe_CartellaNew.Text = systemDB.VociLingua(9999, mnuStampe_CartellaNew.Text)
      mnuStampe_CartellaOld.Text = systemDB.VociLingua(9999, mnuStampe_CartellaOld.Text)
      'Utilità
      mnuUtil.Text = systemDB.VociLingua(1009, mnuUtil.Text) 'Utilità
      ' Unlike its sibling menu items, this entry passes a fixed Italian literal instead of its
      ' own designer text.
      mnuUtil_Progr.Text = systemDB.VociLingua(1075, "Programmazione accertamenti")
      mnuUtil_Prestazioni.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni.Text) 'Utilità
      mnuUtil_Prestazioni_Giudizi.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Giudizi.Text) 'Utilità
      mnuUtil_Prestazioni_Visite.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Visite.Text) 'Utilità
      mnuUtil_Prestazioni_Esami.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Esami.Text) 'Utilità
      mnuUtil_Prestazioni_Vaccinazioni.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Vaccinazioni.Text) 'Utilità
      mnuUtil_Prestazioni_Fatturabili.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Fatturabili.Text) 'Utilità

      mnuUtil_Elenchi.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi.Text) 'Utilità
      mnuUtil_Elenchi_AnamLav.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_AnamLav.Text) 'Utilità
      mnuUtil_Elenchi_Infortuni.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_Infortuni.Text) 'Utilità
      mnuUtil_Elenchi_AccertRichiesti.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_AccertRichiesti.Text) 'Utilità
      mnuUtil_Elenchi_Patologie.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_Patologie.Text) 'Utilità
      mnuUtil_Elenchi_PatologieFam.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_PatologieFam.Text) 'Utilità

      mnuUtil_Allegati.Text = systemDB.VociLingua(9999, mnuUtil_Allegati.Text) 'Utilità


      'Controllo
      mnuControllo.Text = systemDB.VociLingua(3071, mnuControllo.Text) 'Controllo

      'Menù del toolstrip
      'aggiorna
      AggiornaToolStripButton.Text = systemDB.VociLingua(5563, AggiornaToolStripButton.Text)
      'Split
      SplitToolStripButton.Text = systemDB.VociLingua(5568, SplitToolStripButton.Text)

      'Pannello testata
      LabelNome.Text = systemDB.VociLingua(9999, LabelNome.Text)
      ' The header labels all use key 9999 with their own designer text, the same pattern as the
      ' print menu entries.
      LabelSesso.Text = systemDB.VociLingua(9999, LabelSesso.Text)
      LabelDataNascita.Text = systemDB.VociLingua(9999, LabelDataNascita.Text)
      LabelEta.Text = systemDB.VociLingua(9999, LabelEta.Text)
      LabelCF.Text = systemDB.VociLingua(9999, LabelCF.Text)
      LabelRecapito.Text = systemDB.VociLingua(9999, LabelRecapito.Text)
      LabelDitta.Text = systemDB.VociLingua(9999, LabelDitta.Text)
      LabelGruppo.Text = systemDB.VociLingua(9999, LabelGruppo.Text)
      LabelMansione.Text = systemDB.VociLingua(9999, LabelMansione.Text)
      LabelSede.Text = systemDB.VociLingua(9999, LabelSede.Text)
      LabelContratto.Text = systemDB.VociLingua(9999, LabelContratto.Text)
      LabelOrario.Text = systemDB.VociLingua(9999, LabelOrario.Text)
      'Scheda anagrafica e rischi
      Label_SA_01.Text = systemDB.VociLingua(5737, Label_SA_01.Text)
      Label_SA_02.Text = systemDB.VociLingua(5738, Label_SA_02.Text)
      Label_SA_03.Text = systemDB.VociLingua(5739, Label_SA_03.Text)

      Label_SN_01.Text = systemDB.VociLingua(5740, Label_SN_01.Text)
      Label_SN_02.Text = systemDB.VociLingua(5741, Label_SN_02.Text)
      Label_SN_03.Text = systemDB.VociLingua(5742, Label_SN_03.Text)
      Label_SN_04.Text = systemDB.VociLingua(5743, Label_SN_04.Text)
      Label_SN_05.Text = systemDB.VociLingua(5744, Label_SN_05.Text)
      Label_SN_06.Text = systemDB.VociLingua(5745, Label_SN_06.Text)
      Label_SN_07.Text = systemDB.VociLingua(5746, Label_SN_07.Text)
      Label_SN_08.Text = systemDB.VociLingua(5747, Label_SN_08.Text)
      Label_SN_09.Text = systemDB.VociLingua(5748, Label_SN_09.Text)
      Label_SN_10.Text = systemDB.VociLingua(5749, Label_SN_10.Text)
      Label_SN_11.Text = systemDB.VociLingua(5750, Label_SN_11.Text)
      Label_SN_13.Text = systemDB.VociLingua(5752, Label_SN_13.Text)
      Label_SN_14.Text = systemDB.VociLingua(5793, Label_SN_14.Text)
      Label_SN_15.Text = systemDB.VociLingua(5794, Label_SN_15.Text)
      Label_SN_16.Text = systemDB.VociLingua(5795, Label_SN_16.Text)
      LabelRischi.Text = systemDB.VociLingua(9999, LabelRischi.Text)
      'Protocollo e semafori
      LabelProtocollo.Text = systemDB.VociLingua(9999, LabelProtocollo.Text)
      LabelPeriodo.Text = systemDB.VociLingua(9999, LabelPeriodo.Text)
      LabelSemafori.Text = systemDB.VociLingua(9999, LabelSemafori.Text)

      'Tab
      TabSemafori.Text = systemDB.VociLingua(9999, TabSemafori.Text)
      TabProtocollo.Text = systemDB.VociLingua(9999, TabProtocollo.Text)
      TabProgrammazione.Text = systemDB.VociLingua(9999, TabProgrammazione.Text)
      TabIdoneita.Text = systemDB.VociLingua(9999, TabIdoneita.Text)
      TabAccertamenti.Text = systemDB.VociLingua(9999, TabAccertamenti.Text)

      ' These tabs reuse keys also found elsewhere in this method. TabEsami (1068), TabNote (3216)
      ' and TabVaccinazioni (3638) pass the same keys again for their tooltips below.
      TabAllegati.Text = systemDB.VociLingua(5166, TabAllegati.Text)
      TabAnagrafica.Text = systemDB.VociLingua(3135, TabAnagrafica.Text)
      TabAnamFam.Text = systemDB.VociLingua(9999, TabAnamFam.Text)
      TabAnamFis.Text = systemDB.VociLingua(9999, TabAnamFis.Text)
      TabAnamLav.Text = systemDB.VociLingua(9999, TabAnamLav.Text)
      TabAnamPat.Text = systemDB.VociLingua(9999, TabAnamPat.Text)
      TabEsami.Text = systemDB.VociLingua(1068, TabEsami.Text)
      TabGiudizi.Text = systemDB.VociLingua(9999, TabGiudizi.Text)
      TabInfortuni.Text = systemDB.VociLingua(9999, TabInfortuni.Text)
      TabNote.Text = systemDB.VociLingua(3216, TabNote.Text)
      TabVaccinazioni.Text = systemDB.VociLingua(3638, TabVaccinazioni.Text)
      TabVisite.Text = systemDB.VociLingua(9999, TabVisite.Text)
      TabStampe.Text = systemDB.VociLingua(9999, TabStampe.Text)

      'ToolTipText
      TabSemafori.ToolTipText = systemDB.VociLingua(9999, "Semafori")
      TabProtocollo.ToolTipText = systemDB.VociLingua(9999, "Protocollo")
      TabProgrammazione.ToolTipText = systemDB.VociLingua(9999, "Programmazione")
      TabIdoneita.ToolTipText = systemDB.VociLingua(9999, "Idoneità")
      TabAccertamenti.ToolTipText = systemDB.VociLingua(9999, "Accertamenti richiesti")

      TabAllegati.ToolTipText = systemDB.VociLingua(9999, TabAllegati.Text)
      TabAnagrafica.ToolTipText = systemDB.VociLingua(9999, TabAnagrafica.Text)
      TabAnamFam.ToolTipText = systemDB.VociLingua(9999, "Anamnesi familiare")
      TabAnamFis.ToolTipText = systemDB.VociLingua(9999, "Anamnesi fisiologica")
      TabAnamLav.ToolTipText = systemDB.VociLingua(9999, "Anamnesi lavorativa")
      TabAnamPat.ToolTipText = systemDB.VociLingua(9999, "Anamnesi patologica")
      TabEsami.ToolTipText = systemDB.VociLingua(1068, TabEsami.Text)
      TabGiudizi.ToolTipText = systemDB.VociLingua(9999, "Giudizi di idoneità")
      TabInfortuni.ToolTipText = systemDB.VociLingua(9999, "Infortuni, malattie professionali, invalidità")
      TabNote.ToolTipText = systemDB.VociLingua(3216, TabNote.Text)
      TabVaccinazioni.ToolTipText = systemDB.VociLingua(3638, TabVaccinazioni.Text)
      TabVisite.ToolTipText = systemDB.VociLingua(9999, "Visite mediche")
      TabStampe.ToolTipText = systemDB.VociLingua(9999, TabStampe.Text)

      ' The loop reads indices 0 through 13 of _radioButtonAttivi, _radioButtonRimossi,
      ' _radioButtonTutti, _buttonAdd, _buttonApri and _buttonCerca, so each array needs at least
      ' 14 elements. A shorter array raises an exception, the outer Catch handles it, and every
      ' tooltip after the loop is skipped.
      For index As Integer = 0 To 13
        _radioButtonAttivi(index).Text = systemDB.VociLingua(3023, "Solo attivi")
        _radioButtonRimossi(index).Text = systemDB.VociLingua(3024, "Solo rimossi")
        _radioButtonTutti(index).Text = systemDB.VociLingua(3025, "Tutti")

        ' Every index gets the same three tooltips, so the Nuovo, Apri and Cerca buttons read
        ' alike on all tabs.
        ToolTip1.SetToolTip(_buttonAdd(index), systemDB.VociLingua(3054, "Nuovo"))
        ToolTip1.SetToolTip(_buttonApri(index), systemDB.VociLingua(5566, "Apri elemento"))
        ToolTip1.SetToolTip(_buttonCerca(index), systemDB.VociLingua(3052, "Cerca"))
      Next


      ' The company-open button and the print buttons get single tooltips outside the loop because
      ' they are separate fields, not elements of the indexed arrays.
      ToolTip1.SetToolTip(ButtonApriDitta, systemDB.VociLingua(9999, "Apri azienda"))

      ToolTip1.SetToolTip(ButtonPrint_7, systemDB.VociLingua(9999, "Stampa"))
      ToolTip1.SetToolTip(ButtonPrint_11, systemDB.VociLingua(9999, "Stampa"))
      ToolTip1.SetToolTip(ButtonPrint_12, systemDB.VociLingua(9999, "Stampa"))
      ToolTip1.SetToolTip(ButtonPrint_13, systemDB.VociLingua(9999, "Stampa"))
      ToolTip1.SetToolTip(ButtonPrint_13, systemDB.VociLingua(9999, "Stampa"))
      ToolTip1.SetToolTip(ButtonPrint_14, systemDB.VociLingua(9999, "Stampa"))

      ' The delete button on the print tab is the last control set; it runs only if nothing above
      ' threw.
      ToolTip1.SetToolTip(ButtonStampeDelete, systemDB.VociLingua(9999, "Elimina"))

    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub


  'Menù ToolStrip
  Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
    ' The toolbar refresh calls Aggiorna with False, the same call the remove and restore handlers
    ' make after a successful change.
    Aggiorna(False)
  End Sub
  Private Sub SplitToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitToolStripButton.Click
    ' Each click flips the collapsed state of the second panel, so two clicks return to the
    ' original layout.
    SplitContainer1.Panel2Collapsed = Not SplitContainer1.Panel2Collapsed
  End Sub
  'Menù principale
  ' Documento
  Private Sub mnuDocumento_Rimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Rimuovi.Click
    ' The permission check sits inside the Try, so a failure reading actUser is also reported
    ' through ExceptionMessage.
    Try
      ' TipoUtente values compare numerically. Any type ranked above Amministratore_Light gets
      ' message 2045 and the handler returns before touching the archive.
      If actUser.Tipo > TipoUtente.Amministratore_Light Then
        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If

      ' The "N" flag marks the worker record in table "Lavoratore" as not active. A returned count
      ' of 0 leaves the form unchanged, and a positive count triggers the refresh so the display
      ' matches the stored state.
      Dim row As Integer = archivioDB.Ri_Dis_Attiva("Lavoratore", codiceLavoratore, "N", True)
      If row > 0 Then
        Aggiorna(False)
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuDocumento_Ripristina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Ripristina.Click
    Try
      If actUser.Tipo > TipoUtente.Amministratore_Light Then
        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If
      ' Mirrors removal with "S"; the refresh runs only when at least one row was affected.
      Dim row As Integer = archivioDB.Ri_Dis_Attiva("Lavoratore", codiceLavoratore, "S", True)
      If row > 0 Then
        Aggiorna(False)
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Closing goes through the normal Close path, so any FormClosing handling on this form still
  ''' applies.
  ''' </summary>
  Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
    Me.Close()
  End Sub
  ' Stampe
  Private Sub mnuStampe_Certificato_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampe_Certificato.Click
    ' The certificate is the only print entry here without the permission check, so every user
    ' type can reach it. It prints for the current worker code, with 0 and two True flags.
    stampaSingola(TipoStampa.lav_certificato, codiceLavoratore, 0, True, True)
  End Sub
  Private Sub mnuStampe_DOSP_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampe_DOSP.Click
    ' This check is outside any Try, unlike the Documento handlers, so an exception here or in
    ' stampaSingola is not routed to ExceptionMessage by this method.
    If actUser.Tipo > TipoUtente.Amministratore_Light Then
      Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
      Exit Sub
    End If
    stampaSingola(TipoStampa.lav_DOSP, codiceLavoratore, 0, True, True)
  End Sub
  Private Sub mnuStampe_UltimaVisita_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampe_UltimaVisita.Click
    Try
      If actUser.Tipo > TipoUtente.Amministratore_Light Then
        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
        Exit Sub
      End If

      ' The last-visit code is read as a string attribute for the current worker. The 1/1/1900
      ' dates, the empty string and the zero complete the call's fixed arguments.
      Dim str_codUltima As String = archivioDB.GetAttributo("L_codUltimaVisita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)

      ' When the attribute is empty or not numeric, nothing prints and no message appears. For a
      ' value such as "152", CInt gives 152 and the print receives that visit code, not the worker
      ' code, with the last flag False where the worker prints pass True.
      If IsNumeric(str_codUltima) Then
        Dim codUltimaVisita As Integer = CInt(str_codUltima)
        stampaSingola(TipoStampa.lav_visita, codUltimaVisita, 0, True, False)
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try


  End Sub

  ''' <summary>
  ''' The new health-record print has the same permission gate and arguments as the DOSP print,
  ''' differing only in the TipoStampa value.
  ''' </summary>
  Private Sub mnuStampe_CartellaNew_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampe_CartellaNew.Click
    If actUser.Tipo > TipoUtente.Amministratore_Light Then
      Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
      Exit Sub
    End If
    stampaSingola(TipoStampa.lav_cartellaSanitariaNew, codiceLavoratore, 0, True, True)
  End Sub
  ''' <summary>
  ''' The old health-record layout uses the same gate and arguments as the new one, so changing
  ''' either print's argument list likely means changing both.
  ''' </summary>
  Private Sub mnuStampe_CartellaOld_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampe_CartellaOld.Click
    If actUser.Tipo > TipoUtente.Amministratore_Light Then
      Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
      Exit Sub
    End If
    stampaSingola(TipoStampa.lav_cartellaSanitariaOld, codiceLavoratore, 0, True, True)
  End Sub
  ' Utilità
  Private Sub mnuUtil_Progr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Progr.Click
    ' Each Utilità handler builds a one-element list because the opened windows take a list of
    ' codes, which lets the same windows work on several records.
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      ' A zero worker code exits before any window opens, and the handler shows no message.
      If codiceLavoratore = 0 Then Exit Sub

      ' Clear on a freshly created list changes nothing; the list always ends up holding exactly
      ' the current code.
      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' ApriProgrammazione takes the entity letter "L" first, while ApriPrestazioniEffettuate
      ' takes its list code first and "L" last, so the argument order differs between the two
      ' calls.
      ApriProgrammazione("L", listaAbbinamenti)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Prestazioni_Giudizi_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Giudizi.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' The first argument picks the list: "G" here, then "VI", "E", "VA" and "T" for the other
      ' performed-service entries. The Elenchi entries pass "AL", "I", "AR", "P" and "PF".
      ApriPrestazioniEffettuate("G", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub
  Private Sub mnuUtil_Prestazioni_Visite_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Visite.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the judgments entry; only the list code "VI" differs.
      ApriPrestazioniEffettuate("VI", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub
  Private Sub mnuUtil_Prestazioni_Esami_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Esami.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the judgments entry; only the list code "E" differs.
      ApriPrestazioniEffettuate("E", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub
  Private Sub mnuUtil_Prestazioni_Vaccinazioni_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Vaccinazioni.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the judgments entry; only the list code "VA" differs.
      ApriPrestazioniEffettuate("VA", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Prestazioni_Fatturabili_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Fatturabili.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the judgments entry; only the list code "T" differs.
      ApriPrestazioniEffettuate("T", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Elenchi_AnamLav_Click(sender As Object, e As EventArgs) Handles mnuUtil_Elenchi_AnamLav.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Each Elenchi entry reuses ApriPrestazioniEffettuate with "L" as the third argument,
      ' changing only the list code.
      ApriPrestazioniEffettuate("AL", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Elenchi_Infortuni_Click(sender As Object, e As EventArgs) Handles mnuUtil_Elenchi_Infortuni.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the other Elenchi entries, with "I" as the list code.
      ApriPrestazioniEffettuate("I", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Elenchi_AccertRichiesti_Click(sender As Object, e As EventArgs) Handles mnuUtil_Elenchi_AccertRichiesti.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the other Elenchi entries, with "AR" as the list code.
      ApriPrestazioniEffettuate("AR", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Elenchi_Patologie_Click(sender As Object, e As EventArgs) Handles mnuUtil_Elenchi_Patologie.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the other Elenchi entries, with "P" as the list code.
      ApriPrestazioniEffettuate("P", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Elenchi_PatologieFam_Click(sender As Object, e As EventArgs) Handles mnuUtil_Elenchi_PatologieFam.Click
    Dim listaAbbinamenti As New List(Of Integer)

    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Same steps as the other Elenchi entries, with "PF" as the list code.
      ApriPrestazioniEffettuate("PF", listaAbbinamenti, "L")
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuUtil_Allegati_Click(sender As Object, e As EventArgs) Handles mnuUtil_Allegati.Click
    Dim listaAbbinamenti As New List(Of Integer)
    Try
      If codiceLavoratore = 0 Then Exit Sub

      listaAbbinamenti.Clear()
      listaAbbinamenti.Add(codiceLavoratore)

      ' Attachments follow the ApriProgrammazione argument order, with the entity letter "L" first
      ' and the list second.
      ApriGestioneAllegati("L", listaAbbinamenti)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  'Controllo
  Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
    ' This call has neither the zero-code guard nor a Try, so it runs even with code 0, and any
    ' exception it raises is not routed to ExceptionMessage by this handler.
    archivioDB.ShowControlloInfo("Lavoratore", codiceLavoratore)
  End Sub

End Class
