<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class L_AnamLav
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Code added to this constructor belongs after the InitializeComponent call, because every
    ''' control field holds Nothing until something assigns a control to it, and any earlier use
    ''' would fail with a null reference.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form release its window and resources even if disposing
        ' the component container throws an exception.
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True;
            ' on the finalizer path, managed objects may already be finalized and must not be
            ' touched. The null check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call must stay last, so the form's own components are released before the
            ' Form tears down the control tree they may depend on.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Every control field is declared WithEvents, so each Handles clause in the form code follows
    ''' whatever control the field holds. Assigning a new control to a field detaches the handlers
    ''' from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The mnuDocumento_ and ToolStripSeparator fields are separate items, so changing their order
    ''' or parentage in the menu does not rename or replace the fields.
    ''' </summary>
    Friend WithEvents mnuDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Rimuovi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Ripristina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_Esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuControllo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnullaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents AggiornaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuDocumento_Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumento_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Each field from here down is independent of its visual parent, so moving a control between
    ''' panels or group boxes leaves handler wiring unchanged.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents LabelDataInizio As System.Windows.Forms.Label
    Friend WithEvents LabelDataFine As System.Windows.Forms.Label
    Friend WithEvents LabelDitta As System.Windows.Forms.Label
    Friend WithEvents LabelOrario As System.Windows.Forms.Label
    Friend WithEvents LabelContratto As System.Windows.Forms.Label
    Friend WithEvents LabelGruppo As System.Windows.Forms.Label
    Friend WithEvents LabelSede As System.Windows.Forms.Label
    Friend WithEvents LabelMansione As System.Windows.Forms.Label
    Friend WithEvents ButtonLookupMansioneProfiliRischio As System.Windows.Forms.Button
    Friend WithEvents GroupBoxRischi As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonProtocolloStandard As System.Windows.Forms.Button
    Friend WithEvents ButtonApri As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina As System.Windows.Forms.Button
    Friend WithEvents GroupBoxProtocollo As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonLookupEsame12 As System.Windows.Forms.Button
    Friend WithEvents ButtonLookupEsame11 As System.Windows.Forms.Button
    Friend WithEvents ButtonLookupEsame10 As System.Windows.Forms.Button
    Friend WithEvents ButtonLookupEsame9 As System.Windows.Forms.Button
    Friend WithEvents ButtonLookupEsame8 As System.Windows.Forms.Button
End Class
