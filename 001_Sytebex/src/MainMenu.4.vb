' Keeps the main window consistent with the session. The menu and toolbar state follows three
' things: whether the user is logged in, whether that user is an admin, and whether an archive
' database is connected, plus customization permissions and flags in the system database. A set of
' private `_progressBar…` fields holds one shared status-bar progress indicator. A long operation
' calls `ProgressBar_Attiva`, then `ProgressBar_Incrementa` once per unit of work, polls
' `ProgressBar_ButtonAnnullaClicked`, and finally calls `ProgressBar_Disattiva`; `ProgressBar_Get`
' and `ProgressBar_Set` snapshot and restore that state. Opening or creating an archive first
' closes the current one and then calls `CambiaStato`, so the menus match the new connection
' state. The two folder handlers store the default attachments folder in system parameters.
Option Explicit On
Option Infer Off
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports LibrerieComuni
Imports LibrerieComuni.FunzioniGen
Imports LR.Versioni
Imports LR.FunzioniGen
Imports LR.db
Imports LR.db.CLN__STD
Imports LR.FunzioniLoc


Partial Public Class MainMenu
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Every Enabled, Visible and Checked value is recomputed from scratch on each call, so it is
  ''' safe to call after any change of login, role or archive connection. Archive open and create
  ''' items need a logged-in non-admin user, PR editing and import/export need an admin, and most
  ''' data menus also need a connected archive. It finishes by refreshing the status bar.
  ''' </summary>
  Private Sub CambiaStato()
    '------------------------------------------------------------
    'abilita i comandi in base allo stato del db corrente
    '------------------------------------------------------------

    mnuArchivio_Nuovo.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Nuovo_Wsx.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Nuovo_Db.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Apri.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Apri_Wsx.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Apri_Db.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Connessioni.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_Elimina.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_ImpSoltevik.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuArchivio_ImpWinSoltevik.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    ' Merging, password and closing depend only on login and an open archive, not on the admin
    ' role.
    mnuArchivio_Unisci.Enabled = actUser.IsLoggato And archivioDB.IsConnesso
    mnuArchivio_Unisci_Wsx.Enabled = actUser.IsLoggato And archivioDB.IsConnesso
    mnuArchivio_Unisci_Db.Enabled = actUser.IsLoggato And archivioDB.IsConnesso
    mnuArchivio_Password.Enabled = actUser.IsLoggato And archivioDB.IsConnesso
    mnuArchivio_Chiudi.Enabled = actUser.IsLoggato And archivioDB.IsConnesso

    ' Disabling the parent menu blocks all its sub-items at once; the Ditte, Lavoratori and
    ' Struttura toolbar buttons copy this value further down.
    mnuAnagrafiche.Enabled = actUser.IsLoggato And archivioDB.IsConnesso

    mnuUtil.Enabled = actUser.IsLoggato And archivioDB.IsConnesso
    ' These sub-items are hidden rather than greyed out when the customization permission is
    ' missing, and they are still unreachable while the parent mnuUtil is disabled.
    mnuUtil_LogModifiche.Visible = CustPermesso("modulo_1")
    mnuUtil_ProgrAnnuale.Visible = CustPermesso("prog_ditta")
    mnuUtil_ProgrGruppi.Visible = CustPermesso("gruppiLav")

    ' The maintenance menu is shown only when all three conditions hold: logged in, archive
    ' connected and the "powerUser" permission.
    mnuManut.Visible = actUser.IsLoggato And archivioDB.IsConnesso And CustPermesso("powerUser")

    mnuPR.Enabled = actUser.IsLoggato

    mnuPR_Modifica.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_Modifica_Aziende.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_Modifica_Mansioni.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_Modifica_Rischi.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_Modifica_Esami.Enabled = actUser.IsLoggato And actUser.IsAdmin

    ' Requires a non-admin user and an open archive together; a logged-in admin, or a user with no
    ' archive open, gets these items disabled.
    mnuPR_Archivio_da_PR.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin) And archivioDB.IsConnesso
    mnuPR_Archivio_da_PR_Aziende.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin) And archivioDB.IsConnesso
    mnuPR_Archivio_da_PR_Lavoratori.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin) And archivioDB.IsConnesso

    mnuPR_ImportaDaArchivio.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_ImportaDaArchivio_WXS.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_ImportaDaArchivio_DB.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_Importa.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuPR_Esporta.Enabled = actUser.IsLoggato And actUser.IsAdmin

    mnuSistema_Opzioni.Enabled = actUser.IsLoggato
    ' Visible, not Enabled, so for example a logged-in admin never sees this item even when the
    ' "certId_flagCustom" permission is granted.
    mnuSistema_Opzioni_CertificatoEvravel.Visible = actUser.IsLoggato And (Not actUser.IsAdmin) And CustPermesso("certId_flagCustom")
    mnuSistema_Opzioni_CartellaAllegatiLoc.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuSistema_Opzioni_CartellaAllegatiRem.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_BloccaCascata.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_BloccaTrad.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_OmettiDataStampa.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_Protocollo.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_UltimiEsami.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_Date.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_ProxScadenza.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_NumPagina.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_FirmaLav.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_Residenza.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_Certificato_RapportoLav.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_CartSan_FirmaLav.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_Opzioni_ContaLavLivelliInf.Enabled = actUser.IsLoggato And actUser.IsAdmin

    mnuSistema_Utenti.Enabled = actUser.IsLoggato And actUser.IsAdmin
    mnuSistema_DatiUtente.Enabled = actUser.IsLoggato And (Not actUser.IsAdmin)
    mnuSistema_Password.Enabled = actUser.IsLoggato

    ' Checkmarks mirror system parameters; only the exact value "S" (or "CL" for the theme) checks
    ' an item, so an empty or any other stored value shows it unchecked.
    mnuSistema_Opzioni_Test.Checked = systemDB.Item(DbSistema.ParamType.LocTest) = "S"
    mnuSistema_Opzioni_TemaClassic.Checked = systemDB.Item(DbSistema.ParamType.LocTemaVisuale) = "CL"
    mnuSistema_Opzioni_CertificatoEvravel.Checked = CertCustZentario
    mnuSistema_Opzioni_BloccaCascata.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaMenuCascata) = "S"
    mnuSistema_Opzioni_BloccaTrad.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaTradContenuti) = "S"
    mnuSistema_Opzioni_OmettiDataStampa.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaDataStampa) = "S"
    mnuSistema_Opzioni_Certificato_Protocollo.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoProtocollo) = "S"
    mnuSistema_Opzioni_Certificato_UltimiEsami.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoUltimiEsami) = "S"
    mnuSistema_Opzioni_Certificato_Date.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoDate) = "S"
    mnuSistema_Opzioni_Certificato_ProxScadenza.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoProxScad) = "S"
    mnuSistema_Opzioni_Certificato_NumPagina.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoNumPag) = "S"
    mnuSistema_Opzioni_Certificato_FirmaLav.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoFirmaLav) = "S"
    mnuSistema_Opzioni_Certificato_Residenza.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoResidenza) = "S"
    mnuSistema_Opzioni_Certificato_RapportoLav.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCertificatoRapportoLav) = "S"
    mnuSistema_Opzioni_CartSan_FirmaLav.Checked = systemDB.Item(DbSistema.ParamType.SysBloccaCartSanFirmaLav) = "S"
    mnuSistema_Opzioni_ContaLavLivelliInf.Checked = systemDB.Item(DbSistema.ParamType.SysContaLavLivelliInf) = "S"

    ' Enabled and Visible come from different permissions: with "powerUser" but not "sviluppo" the
    ' item is shown but greyed out.
    mnuCustom_SceltaVersione.Enabled = CustPermesso("sviluppo")
    mnuCustom_SceltaVersione.Visible = CustPermesso("powerUser")
    mnuCustom_Reset.Enabled = actUser.IsLoggato And actUser.IsAdmin
    ' Forced hidden after every state change, whatever the Enabled value computed on the line
    ' above.
    mnuCustom_Reset.Visible = False

    ' Toolbar buttons copy the Enabled state of their menu counterparts, so these lines must stay
    ' after the menu assignments they read.
    NewToolStripButton.Enabled = mnuArchivio_Nuovo_Wsx.Enabled
    OpenToolStripButton.Enabled = mnuArchivio_Apri_Wsx.Enabled
    DitteToolStripButton.Enabled = mnuAnagrafiche.Enabled
    LavoratoriToolStripButton.Enabled = mnuAnagrafiche.Enabled
    StrutturaToolStripButton.Enabled = mnuAnagrafiche.Enabled


    ' Always hidden here, even though its Enabled value was computed earlier in this method.
    mnuArchivio_ImpWinSoltevik.Visible = False


    ' Keeps the status bar in step with the same login and connection state used for the menus.
    AggiornaStatusBar()
  End Sub

  ''' <summary>
  ''' Each panel's text is assigned even when the panel is hidden; visibility alone follows whether
  ''' its source is active. The progress panels read the shared fields, so a refresh during a
  ''' running operation keeps them shown.
  ''' </summary>
  Private Sub AggiornaStatusBar()
    '------------------------------------------------------------
    'aggiorna gli elementi presenti nella statusbar
    '------------------------------------------------------------
    Dim custCode As String = CustDescr("main")
    '-----------------------------------------------------------------------------------
    If custCode = "" Then
      StatusBar_Version.Visible = False
    Else
      StatusBar_Version.Visible = True
      StatusBar_Version.Text = custCode
    End If
    '-----------------------------------------------------------------------------------
    StatusBar_SistemaDB.Text = systemDB.getRemDB_descr
    StatusBar_SistemaDB.Visible = systemDB.IsConnesso
    '-----------------------------------------------------------------------------------
    StatusBar_User.Text = actUser.Nominativo
    StatusBar_User.Visible = actUser.IsLoggato
    '-----------------------------------------------------------------------------------
    StatusBar_Archivio.Text = archivioDB.NomeArchivio
    StatusBar_Archivio.Visible = archivioDB.IsConnesso
    '-----------------------------------------------------------------------------------
    StatusBar_ProgressBar.Visible = _progressBarAttiva
    StatusBar_ProgressLabel.Visible = _progressBarAttiva
    StatusBar_ProgressButtonAnnulla.Visible = _progressBarButtonAnnullaAttivo
    '-----------------------------------------------------------------------------------
  End Sub
  ''' <summary>
  ''' The click only sets a flag after the user confirms; the running operation has to poll
  ''' ProgressBar_ButtonAnnullaClicked, which it can only observe because ProgressBar_Incrementa
  ''' pumps messages. Answering No leaves the flag unchanged.
  ''' </summary>
  Private Sub StatusBar_ProgressButtonAnnulla_Click(sender As Object, e As EventArgs) Handles StatusBar_ProgressButtonAnnulla.Click

    Try
      ' Ignores clicks that arrive when the current operation did not enable cancelling.
      If _progressBarButtonAnnullaAttivo = True Then
        If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(9999, "Annullare l'elaborazione in corso?")) = MsgBoxResult.Yes Then
          _progressBarButtonAnnullaClicked = True
        End If
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub


  '-------------------------------------------------------------------------
  ' GESTIONE DELLA PROGRESS BAR
  '-------------------------------------------------------------------------
  Friend ReadOnly Property ProgressBar_ButtonAnnullaClicked As Boolean
    Get
      ' Reports a cancel request only while the cancel button is enabled for the current
      ' operation; otherwise a leftover flag yields False.
      If _progressBarButtonAnnullaAttivo Then
        Return _progressBarButtonAnnullaClicked
      End If
      Return False
    End Get
  End Property

  ''' <summary>
  ''' Resets the cancel flag and starts the bar at zero. With the defaults (maximum 1000, step 10),
  ''' 100 calls to ProgressBar_Incrementa fill the bar. Shows a wait cursor that only
  ''' ProgressBar_Disattiva restores to the default.
  ''' </summary>
  Friend Sub ProgressBar_Attiva(
          Optional ByVal maxValue As Integer = 1000,
          Optional ByVal stepValue As Integer = 10,
          Optional ByVal mostraContatore As Boolean = False,
          Optional ByVal testo_prefisso As String = "",
          Optional ByVal bottoneAttivo As Boolean = False)
    '------------------------------------------------------------
    'impostazione e visualizzazione della progress bar
    '------------------------------------------------------------
    _progressBarAttiva = True
    _progressBarLabelMostraContatore = mostraContatore
    _progressBarLabelTestoPrefisso = testo_prefisso
    _progressBarButtonAnnullaAttivo = bottoneAttivo
    _progressBarButtonAnnullaClicked = False
    '-----------------------------------------------------------------------------------
    StatusBar_ProgressBar.Maximum = maxValue
    StatusBar_ProgressBar.Step = stepValue
    StatusBar_ProgressBar.Value = 0
    '-----------------------------------------------------------------------------------
    If testo_prefisso <> "" Then
      StatusBar_ProgressLabel.Text = testo_prefisso
    Else
      StatusBar_ProgressLabel.Text = systemDB.get_VociLingua(9999, "Elaborazione in corso")
    End If
    '-----------------------------------------------------------------------------------
    StatusBar_ProgressBar.Visible = _progressBarAttiva
    StatusBar_ProgressLabel.Visible = _progressBarAttiva
    StatusBar_ProgressButtonAnnulla.Visible = _progressBarButtonAnnullaAttivo
    '-----------------------------------------------------------------------------------
    Me.Cursor = Cursors.WaitCursor
  End Sub
  ''' <summary>
  ''' The maximum grows instead of letting the bar overflow: when the next step would pass it, the
  ''' maximum is doubled. For example, with maximum 100, step 10 and value 100, the maximum becomes
  ''' 200 and the value 110, so the label reads "110 di 200".
  ''' </summary>
  Friend Sub ProgressBar_Incrementa()
    '------------------------------------------------------------
    'incremento della progress bar
    '------------------------------------------------------------
    If StatusBar_ProgressBar.Value + StatusBar_ProgressBar.Step > StatusBar_ProgressBar.Maximum Then
      StatusBar_ProgressBar.Maximum *= 2
    End If
    StatusBar_ProgressBar.Increment(StatusBar_ProgressBar.Step)

    ' The counter text is "prefix value di maximum"; the prefix and its trailing space are left
    ' out when empty.
    If _progressBarLabelMostraContatore Then
      Dim testo As String = ""
      If _progressBarLabelTestoPrefisso <> "" Then
        testo = _progressBarLabelTestoPrefisso & " "
      End If
      testo &= StatusBar_ProgressBar.Value.ToString &
        " " & systemDB.get_VociLingua(9999, "di") & " " &
        StatusBar_ProgressBar.Maximum.ToString
      StatusBar_ProgressLabel.Text = testo
    End If

    ' Pumps pending window messages so the status bar repaints and a click on the cancel button
    ' can be handled while the caller's loop runs on the UI thread.
    My.Application.DoEvents()

  End Sub
  ''' <summary>
  ''' Clears every progress field, including the cancel flag. A caller must therefore read
  ''' ProgressBar_ButtonAnnullaClicked before calling this, or a cancel request is lost.
  ''' </summary>
  Friend Sub ProgressBar_Disattiva()
    '------------------------------------------------------------
    'reset della progress bar
    '------------------------------------------------------------
    _progressBarAttiva = False
    _progressBarLabelMostraContatore = False
    _progressBarLabelTestoPrefisso = ""
    _progressBarButtonAnnullaAttivo = False
    _progressBarButtonAnnullaClicked = False
    '-----------------------------------------------------------------------------------
    StatusBar_ProgressLabel.Text = ""
    '-----------------------------------------------------------------------------------
    StatusBar_ProgressBar.Visible = _progressBarAttiva
    StatusBar_ProgressLabel.Visible = _progressBarAttiva
    StatusBar_ProgressButtonAnnulla.Visible = _progressBarButtonAnnullaAttivo
    '-----------------------------------------------------------------------------------
    Me.Cursor = Cursors.Default
  End Sub
  ''' <summary>
  ''' Captures the shared fields and the control's maximum, step and value in one object. A caller
  ''' can later hand it to ProgressBar_Set to restore the bar after another operation has reused it.
  ''' On an error, the object is returned filled only up to the failing step.
  ''' </summary>
  Friend Function ProgressBar_Get() As StatoProgressBar
    '------------------------------------------------------------
    'get dello stato della progress bar
    '------------------------------------------------------------
    Dim statoPB As New StatoProgressBar
    Try
      statoPB.Reset()
      '-----------------------------------------------------------------------------------
      statoPB.progressBar_Attiva = _progressBarAttiva
      statoPB.progressBar_MaxValue = StatusBar_ProgressBar.Maximum
      statoPB.progressBar_StepValue = StatusBar_ProgressBar.Step
      statoPB.progressBar_ActValue = StatusBar_ProgressBar.Value
      statoPB.progressLabel_MostraContatore = _progressBarLabelMostraContatore
      statoPB.progressLabel_PrefissoContatore = _progressBarLabelTestoPrefisso
      statoPB.progressButtonAnnulla_Visible = _progressBarButtonAnnullaAttivo
      statoPB.progressButtonAnnulla_Clicked = _progressBarButtonAnnullaClicked
      '-----------------------------------------------------------------------------------
      Return statoPB
    Catch ex As Exception
      ExceptionMessage(ex)
      Return statoPB
    End Try
  End Function
  ''' <summary>
  ''' Maximum is assigned before Value so the restored value fits the restored range. The cursor is
  ''' switched to the wait cursor whether or not the restored state is active.
  ''' </summary>
  Friend Sub ProgressBar_Set(PB As StatoProgressBar)
    '------------------------------------------------------------
    'riimposta lo stato della progress bar
    '------------------------------------------------------------
    Try
      '-----------------------------------------------------------------------------------
      _progressBarAttiva = PB.progressBar_Attiva
      StatusBar_ProgressBar.Maximum = PB.progressBar_MaxValue
      StatusBar_ProgressBar.Step = PB.progressBar_StepValue
      StatusBar_ProgressBar.Value = PB.progressBar_ActValue
      '-----------------------------------------------------------------------------------
      _progressBarLabelMostraContatore = PB.progressLabel_MostraContatore
      _progressBarLabelTestoPrefisso = PB.progressLabel_PrefissoContatore
      '-----------------------------------------------------------------------------------
      _progressBarButtonAnnullaAttivo = PB.progressButtonAnnulla_Visible
      _progressBarButtonAnnullaClicked = PB.progressButtonAnnulla_Clicked
      '-----------------------------------------------------------------------------------
      StatusBar_ProgressBar.Visible = _progressBarAttiva
      StatusBar_ProgressLabel.Visible = _progressBarAttiva
      StatusBar_ProgressButtonAnnulla.Visible = _progressBarButtonAnnullaAttivo
      '-----------------------------------------------------------------------------------
      Me.Cursor = Cursors.WaitCursor
      ' Repaints the restored panels right away instead of waiting for the next message loop pass.
      My.Application.DoEvents()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Closes the current archive first; if it is still connected afterwards, the method returns -1
  ''' without opening anything. Otherwise it returns ApriArchivio's result, or -1 on an exception.
  ''' Menus are refreshed after any open attempt that runs.
  ''' </summary>
  Private Function ApriArchivioDati(ByVal tipoDb As DataAccess.Database.DbType, ByVal indiceConn As Integer, ByVal indiceArchivio As Integer, nome As String) As Integer
    '-------------------------------------------------------------------------
    ' Apertura di un db del database remoto (archiviazione)
    '-------------------------------------------------------------------------
    Dim rit As Integer = -1
    Try
      archivioDB.ChiudiDB(False)
      If archivioDB.IsConnesso Then Return rit
      '-----------------------------------------------------------------------------------
      rit = ApriArchivio(archivioDB, tipoDb, indiceConn, indiceArchivio, nome, True)
      CambiaStato()
      '-----------------------------------------------------------------------------------
      Return rit
      '-----------------------------------------------------------------------------------
    Catch ex As Exception
      ExceptionMessage(ex)
      Return -1
    End Try
  End Function
  ''' <summary>
  ''' Same close-then-act pattern as ApriArchivioDati, but creates the new archive through NuovoDB.
  ''' Returns -1 when the old archive stays connected or an exception occurs, otherwise NuovoDB's
  ''' result.
  ''' </summary>
  Private Function NuovoDB_Dati() As Integer
    '-------------------------------------------------------------------------
    ' Creazione e apertura di un nuovo db (archiviazione)
    '-------------------------------------------------------------------------
    Dim rit As Integer = -1
    Try
      archivioDB.ChiudiDB(False)
      If archivioDB.IsConnesso Then Return rit
      '-----------------------------------------------------------------------------------
      rit = NuovoDB(archivioDB, True)
      CambiaStato()
      '-----------------------------------------------------------------------------------
      Return rit
      '-----------------------------------------------------------------------------------
    Catch ex As Exception
      ExceptionMessage(ex)
      Return -1
    End Try
  End Function


  ''' <summary>
  ''' The dialog starts at the saved local attachments folder if it still exists, otherwise at the
  ''' documents folder. OK saves the selection only when it differs from the saved one; Cancel
  ''' clears the saved setting.
  ''' </summary>
  Private Sub mnuSistema_Opzioni_CartellaAllegatiLoc_Click(sender As Object, e As EventArgs) Handles mnuSistema_Opzioni_CartellaAllegatiLoc.Click
    '---------------------------------------------------------------------------------------------------------------
    ' imposta la cartella di lavoro dati sul pc utente
    '---------------------------------------------------------------------------------------------------------------
    Dim fbd As New FolderBrowserDialog
    Dim cartellaLavoroAct As String = ""
    Dim cartellaLavoroNew As String = ""
    Try
      If systemDB.Item(DbSistema.ParamType.LocCartellaAllegati) <> "" Then
        cartellaLavoroAct = systemDB.Item(DbSistema.ParamType.LocCartellaAllegati)
      End If
      ' A saved folder that no longer exists is treated as empty, so any folder picked with OK is
      ' then written, even one with the same path.
      If cartellaLavoroAct <> "" Then
        If Not My.Computer.FileSystem.DirectoryExists(cartellaLavoroAct) Then cartellaLavoroAct = ""
      End If
      If cartellaLavoroAct <> "" Then
        fbd.SelectedPath = cartellaLavoroAct
      Else
        fbd.SelectedPath = CartellaDocumenti()
      End If
      fbd.Description = systemDB.get_VociLingua(9999, "Default cartella allegati")

      Dim tasto As DialogResult = fbd.ShowDialog(Me)
      Select Case tasto
        Case Windows.Forms.DialogResult.OK
          cartellaLavoroNew = fbd.SelectedPath
          If cartellaLavoroNew <> cartellaLavoroAct Then
            systemDB.Item(DbSistema.ParamType.LocCartellaAllegati) = cartellaLavoroNew
          End If
        Case Windows.Forms.DialogResult.Cancel
          ' Cancelling is not a no-op: it clears the parameter, so the next time the dialog opens
          ' it starts at the documents folder.
          systemDB.Item(DbSistema.ParamType.LocCartellaAllegati) = ""
      End Select
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Same flow as the local handler, but for the system-level attachments parameter; CambiaStato
  ''' enables this item only for logged-in admins.
  ''' </summary>
  Private Sub mnuSistema_Opzioni_CartellaAllegatiRem_Click(sender As Object, e As EventArgs) Handles mnuSistema_Opzioni_CartellaAllegatiRem.Click
    '---------------------------------------------------------------------------------------------------------------
    ' imposta la cartella di lavoro remota del server specifico
    '---------------------------------------------------------------------------------------------------------------
    Dim fbd As New FolderBrowserDialog
    Dim cartellaLavoroAct As String = ""
    Dim cartellaLavoroNew As String = ""
    Try
      If systemDB.Item(DbSistema.ParamType.SysCartellaAllegati) <> "" Then
        cartellaLavoroAct = systemDB.Item(DbSistema.ParamType.SysCartellaAllegati)
      End If
      If cartellaLavoroAct <> "" Then
        If Not My.Computer.FileSystem.DirectoryExists(cartellaLavoroAct) Then cartellaLavoroAct = ""
      End If
      If cartellaLavoroAct <> "" Then
        fbd.SelectedPath = cartellaLavoroAct
      Else
        fbd.SelectedPath = CartellaDocumenti()
      End If
      fbd.Description = systemDB.get_VociLingua(9999, "Default cartella allegati")

      Dim tasto As DialogResult = fbd.ShowDialog(Me)
      Select Case tasto
        Case Windows.Forms.DialogResult.OK
          cartellaLavoroNew = fbd.SelectedPath
          If cartellaLavoroNew <> cartellaLavoroAct Then
            systemDB.Item(DbSistema.ParamType.SysCartellaAllegati) = cartellaLavoroNew
          End If
        Case Windows.Forms.DialogResult.Cancel
          ' As in the local handler, Cancel erases the stored system folder rather than keeping
          ' it.
          systemDB.Item(DbSistema.ParamType.SysCartellaAllegati) = ""
      End Select
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Shows an info message asking for a restart when AddOnReset reports success, and a critical
  ''' message otherwise. Both texts are literal Italian and are not passed through get_VociLingua
  ''' like the other texts.
  ''' </summary>
  Private Sub mnuCustom_Reset_Click(sender As Object, e As EventArgs) Handles mnuCustom_Reset.Click
    '-------------------------------------------------------------------------------------------------
    Try
      If AddOnReset() Then
        Dim msg As String = "Effettuato reset dei parametri di Add-on Pro."
        msg &= vbCrLf & "Riavviare Sytebex NE."
        Messaggio(TipoMsg.Info, msg)
      Else
        Dim msg As String = "Non è stato possibile effettuare il reset"
        Messaggio(TipoMsg.Critical, msg)
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

End Class
