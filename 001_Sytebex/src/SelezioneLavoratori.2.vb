Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    'Variabili privnate usate per intercettare cambiamenti

    Friend _nuoviCriteri As Boolean = False

    Friend _extElencoSelezioneCriteri As New List(Of Record_SelezioneCriteri)

    Private _elencoSelezioneCriteri As New List(Of Record_SelezioneCriteri)

    Private _formAttivo As Boolean = False

    Private _modificato As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit Dispose, never from the finalizer, and only
            ' if any exist.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
