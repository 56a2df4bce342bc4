Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public editabile As Boolean = False
    Public etichetta As String = ""
    ' Variabile che verifica se il record è stato salvato
    Public salvato As Boolean = False
    Private _stato As String = ""
    Private _formAttivo As Boolean = False
    Private _modificato As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, never from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
