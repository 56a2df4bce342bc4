' Holds the state flags and per-page control arrays of a Windows Forms window, builds its designer
' controls on construction and frees its components on disposal.
Imports System.Data.OleDb


Partial Public Class Ditta
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Public codiceDitta As Integer = 0
    Private _stato As String = ""
    Private _formAttivo As Boolean = True
    Private _editabile As Boolean = False
    Private _modificato As Boolean = False
    Private _recordAttivo As Boolean = False

    'Pagina 1.
    Private _radioButtonAttivi(5) As RadioButton
    Private _radioButtonRimossi(5) As RadioButton
    Private _radioButtonTutti(5) As RadioButton
    Private _buttonCerca(5) As Button
    Private _buttonAdd(5) As Button
    Private _buttonApri(5) As Button
    Private _textBoxCerca(5) As TextBox
    ''' <summary>
    ''' Upper bound 6 gives these two arrays seven slots (0 to 6), one more than the six-slot arrays
    ''' above.
    ''' </summary>
    Private _dataGridElenco(6) As DataGridView
    Private _actElenco(6) As DataTable

    Private _esisteTabGruppi As Boolean = False

    Private _codiceRagSoc As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form is disposed even if freeing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
