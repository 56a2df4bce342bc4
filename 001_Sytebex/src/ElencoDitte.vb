' Holds the designer-side half of a Windows Forms window: a constructor that calls
' InitializeComponent, a Dispose override, and the fields for its menu items, combo boxes and
' labels. The fields are WithEvents, so event handlers in the class's other code can attach to
' them through Handles clauses. A private DataTable field keeps data that the rest of the class
' reuses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoDitte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every WithEvents field below is Nothing until something assigns it, so code that touches the
    ''' controls must run after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's cleanup run even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), not
            ' from the finalizer path. The Nothing check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same flag is passed on so the base Form does its own cleanup in the matching
            ' mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one moves any Handles-bound
    ''' handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents mnuUtil_Prestazioni_Giudizi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Visite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Esami As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Vaccinazioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Fatturabili As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Sopralluoghi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_EsportaStat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelSelezionati As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAzienda As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxArea As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxComparto As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRagSoc As System.Windows.Forms.Label
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents LabelComparto As System.Windows.Forms.Label
    Friend WithEvents LabelAzienda As System.Windows.Forms.Label
    Friend WithEvents mnuUtil_Allegato_3b As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi_Infortuni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi_AccertRichiesti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi_AnamLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Sel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Sel_scadute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Sel_vuote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Sel_periodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Stampa_ditte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Stampa_ditteLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Mod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Mod_input As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Mod_visitaPrev As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScadenzaDitta_Mod_visitaPrima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_AnagDitte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_TelDitte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_ElencoMansioni As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes this field private to the class. It starts as Nothing, so any
    ''' method that reads it before it is assigned must check for that.
    ''' </summary>
    Dim _actElencoDitte As DataTable   'usato dalla ricerca dinamica.

End Class
