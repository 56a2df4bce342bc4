' Defines a Windows Forms window class that holds references to a menu strip, a tool strip of
' buttons, a status strip of labels, a progress bar, a cancel button, a language combo box and a
' tooltip, so that event handlers in other parts of the same partial class can reach them. Every
' control field is declared WithEvents, which lets any method of the class subscribe with a
' Handles clause. A private group of Boolean and String fields holds progress-bar and window
' state, all starting at False or empty. Dispose releases the components container before the base
' form, and the constructor only runs InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the container throws, so
        ' the form's own handle and child controls are still released in that case.
        Try
            ' The disposing flag is True only on an explicit Dispose call; when it is False the
            ' call comes from finalization, and other managed objects must not be touched then.
            ' The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                ' The container is released first because the components it holds belong to this
                ' form, and they must be released while the form still exists.
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose comes last: it destroys the window handle and disposes the
            ' controls in the Controls collection, including the menu, tool and status strips
            ' declared below.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these items directly. With
    ''' WithEvents, assigning a new object to one of these fields moves any Handles-bound handlers
    ''' off the old object and onto the new one, so replacing an item at run time keeps its
    ''' handlers.
    ''' </summary>
    Friend WithEvents mnuFinestra_DisponiIcone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinestra_Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinestra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinestra_Sovrapponi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinestra_AffiancaVert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinestra_AffiancaOrizz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Utenti As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The tool strip buttons and the menu items with similar names are separate objects. A handler
    ''' attached to one does not fire for the other unless its Handles clause lists both, so changes
    ''' to a command must cover both entry points.
    ''' </summary>
    Friend WithEvents StrutturaToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolTip is a Component, not a Control, so disposing the form's controls does not reach it.
    ''' It is released only if it was placed in a container such as components, which is why the
    ''' Dispose step above matters.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The status strip labels must be updated from the thread that created the form. A change made
    ''' from a worker thread has to go through Invoke or BeginInvoke, or Windows Forms raises a
    ''' cross-thread exception in debug runs.
    ''' </summary>
    Friend WithEvents StatusBar_User As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents LavoratoriToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DitteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuArchivio_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Apri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSistema As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_BloccaCascata As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_BloccaTrad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_OmettiDataStampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Test As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Password As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Login As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Nuovo_Wsx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Nuovo_Db As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Apri_Wsx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Apri_Db As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSistema_DatiUtente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFinestra_Riduci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSistema_Visualizza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Visualizza_Toolbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Visualizza_Statusbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnagrafiche As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnagrafiche_Ditte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnagrafiche_Lavoratori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Manuale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Link As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Credits As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Link_MedicoCompetente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Link_Sytebex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar_Version As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusBar_Archivio As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A ToolStripProgressBar throws ArgumentOutOfRangeException when Value is set outside
    ''' Minimum..Maximum. For example, with Maximum 100, setting 101 fails, so any counter fed into
    ''' it has to be clamped or its Maximum set first.
    ''' </summary>
    Friend WithEvents StatusBar_ProgressBar As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' Unlike the other menu entries this is a ToolStripComboBox, so it raises selection events
    ''' such as SelectedIndexChanged instead of acting as a clickable item. Its handlers must also
    ''' allow for a selection index of -1 when nothing is chosen.
    ''' </summary>
    Friend WithEvents mnuSistema_Lingua As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuArchivio_ImpSoltevik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_ImpWinSoltevik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuArchivio_Unisci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAnagrafiche_Struttura As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFinestra_Ripristina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Password As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_CertificatoEvravel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Link_SviluppoSW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_TemaClassic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_ContaLavLivelliInf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar_SistemaDB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuArchivio_Connessioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_DbSistema As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Elimina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_ProgrAnnuale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_ProgrGruppi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_CartellaAllegatiLoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_CartellaAllegatiRem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_INT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_NDN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_TXT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuArchivio_Unisci_Wsx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuArchivio_Unisci_Db As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManut_EliminaRimossi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManut_ImportaExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManut_EliminaOrfani As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Esplora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_ElenchiLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Tariffe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_LogModifiche As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Aziende As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Mansioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPR_Archivio_da_PR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPR_Importa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Rischi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Modifica_Esami As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_ImportaDaArchivio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_ImportaDaArchivio_WXS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_ImportaDaArchivio_DB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Archivio_da_PR_Aziende As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPR_Archivio_da_PR_Lavoratori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustom_SceltaVersione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustom_Gestione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar_ProgressLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This is a button hosted in the status strip next to the progress label, so its Click event
    ''' is raised on the UI thread. That event can only run while the message loop is free, and not
    ''' while a long loop blocks that thread.
    ''' </summary>
    Friend WithEvents StatusBar_ProgressButtonAnnulla As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuSistema_Opzioni_Certificato As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_Date As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_ProxScadenza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_Protocollo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_UltimiEsami As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_NumPagina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_FirmaLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_CartSan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_CartSan_FirmaLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_Residenza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManut_EsportaLeonardo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSistema_Opzioni_Certificato_RapportoLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustom_Reset As System.Windows.Forms.ToolStripMenuItem

    '======================================================================
    ' VARIABILI AL LIVELLO DEL FORM
    '======================================================================

#Region "VARS"
    '============================================================================
    ' VARIABILI PER LA PROGRESS BAR
    '============================================================================
    Private _progressBarAttiva As Boolean = False
    ''' <summary>
    ''' These progress-bar fields are private, so only code inside this class can change them. They
    ''' start as False or empty, which means a new window shows no counter, no prefix text and no
    ''' active cancel button until some method sets them.
    ''' </summary>
    Private _progressBarLabelMostraContatore As Boolean = False
    Private _progressBarLabelTestoPrefisso As String = ""
    Private _progressBarButtonAnnullaAttivo As Boolean = False
    ''' <summary>
    ''' This flag is separate from _progressBarButtonAnnullaAttivo, so a recorded click stays True
    ''' until code resets it. Any method that reads it must clear it again before the next run, or a
    ''' stale click carries over.
    ''' </summary>
    Private _progressBarButtonAnnullaClicked As Boolean = False


    '============================================================================
    ' VARIABILI USATE PER GESTIRE GLI STATI NEGATIVI DEL PROGRAMMA
    '============================================================================
    Private _flagAggiornamentoLingua As Boolean = False
    ''' <summary>
    ''' The two window-state flags start False and are private, so only methods of this class can
    ''' set them. Nothing here resets them once they are set.
    ''' </summary>
    Private _flagInChiusura As Boolean = False
#End Region 'VARS

    ''' <summary>
    ''' The constructor's only step is InitializeComponent. Any added construction logic that reads
    ''' or changes the WithEvents fields belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
