' Windows Forms window that holds a worker code, a company code, an active-record flag and
' same-size arrays of search controls, grids and tables; the constructor builds the designer
' layout.
Partial Public Class Lavoratore
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Public codiceLavoratore As Int32 = 0
    Private _codiceDitta As Integer = 0
    Private _recordAttivo As Boolean = False

    ''' <summary>
    ''' Upper bound 14 gives fifteen slots, indices 0 to 14, each Nothing until assigned.
    ''' </summary>
    Private _radioButtonAttivi(14) As RadioButton
    Private _radioButtonRimossi(14) As RadioButton
    Private _radioButtonTutti(14) As RadioButton
    Private _buttonCerca(14) As Button
    Private _buttonAdd(14) As Button
    Private _buttonApri(14) As Button
    Private _textBoxCerca(14) As TextBox
    Private _dataGridElenco(14) As DataGridView
    Private _actElenco(14) As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
