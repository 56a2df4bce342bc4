' Stand-in for Crystal Reports (CrystalDecisions.Windows.Forms): the report viewer control. When shown it reads the stored
' print chosen by ViewTimeSelectionFormula (else the report's RecordSelectionFormula) from the report's connection and
' shows it as plain pages, with page buttons and a Print button (system printer through System.Drawing.Printing).
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' This control does much less than the Crystal Reports viewer: it offers only a Print button
    ''' and previous/next page buttons, with no zoom, export, search or group tree, and shows each
    ''' page as a fixed-size image.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private _source As Object
        Private _formula As String = ""
        Private _doc As StampaDoc
        Private _pagina As Integer
        Private _caricato As Boolean
        Private ReadOnly barra As New ToolStrip()
        Private ReadOnly btnStampa As New ToolStripButton("Stampa")
        Private ReadOnly btnPrec As New ToolStripButton("<")
        Private ReadOnly btnSucc As New ToolStripButton(">")
        Private ReadOnly lblPagina As New ToolStripLabel()
        Private ReadOnly pannello As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
        Private ReadOnly foglio As New PictureBox With {.SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(10, 10)}
        Private ReadOnly avviso As New Label With {.AutoSize = True, .Location = New Point(10, 10), .ForeColor = Color.White}

        Public Sub New()
            barra.Items.AddRange(New ToolStripItem() {btnStampa, New ToolStripSeparator(), btnPrec, lblPagina, btnSucc})
            pannello.Controls.Add(foglio)
            pannello.Controls.Add(avviso)
            Controls.Add(pannello)
            Controls.Add(barra)
            AddHandler btnStampa.Click, AddressOf Stampa
            AddHandler btnPrec.Click, Sub() MostraPagina(_pagina - 1)
            AddHandler btnSucc.Click, Sub() MostraPagina(_pagina + 1)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Ricarica()
            End Set
        End Property

        Public Property ViewTimeSelectionFormula() As String
            Get
                Return _formula
            End Get
            Set(ByVal value As String)
                _formula = value
                Ricarica()
            End Set
        End Property

        Private Sub Ricarica()
            _caricato = False
            If IsHandleCreated AndAlso Visible Then Carica()
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso Not _caricato Then Carica()
        End Sub

        ' legge la stampa e mostra la prima pagina; un errore si legge al posto delle pagine
        Private Sub Carica()
            _caricato = True
            _doc = Nothing
            Dim report As ReportDocument = TryCast(_source, ReportDocument)
            Try
                If report Is Nothing Then Throw New InvalidOperationException("Nessun report da mostrare.")
                _doc = StampaDoc.Carica(report, If(String.IsNullOrEmpty(_formula), report.RecordSelectionFormula, _formula))
                avviso.Text = ""
            Catch ex As Exception
                avviso.Text = "Impossibile mostrare la stampa: " & ex.Message
            End Try
            MostraPagina(0)
        End Sub

        Private Sub MostraPagina(ByVal n As Integer)
            Dim tot As Integer = If(_doc Is Nothing, 0, _doc.NumeroPagine)
            If tot > 0 Then
                _pagina = Math.Max(0, Math.Min(n, tot - 1))
                Dim vecchia As Image = foglio.Image
                foglio.Image = _doc.Immagine(_pagina)
                If vecchia IsNot Nothing Then vecchia.Dispose()
            End If
            foglio.Visible = tot > 0
            avviso.Visible = tot = 0
            btnStampa.Enabled = tot > 0
            btnPrec.Enabled = tot > 0 AndAlso _pagina > 0
            btnSucc.Enabled = tot > 0 AndAlso _pagina < tot - 1
            lblPagina.Text = If(tot > 0, (_pagina + 1) & " / " & tot, "")
        End Sub

        Private Sub Stampa(ByVal sender As Object, ByVal e As EventArgs)
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                MessageBox.Show("Nessuna stampante installata su questo computer: impossibile stampare.", "Stampa", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            Using dlg As New PrintDialog With {.AllowSomePages = True, .UseEXDialog = True}
                dlg.PrinterSettings.MinimumPage = 1
                dlg.PrinterSettings.MaximumPage = _doc.NumeroPagine
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim ps As PrinterSettings = dlg.PrinterSettings
                Try
                    If ps.PrintRange = PrintRange.SomePages Then
                        _doc.Stampa(ps.Copies, ps.Collate, ps.FromPage, ps.ToPage, ps)
                    Else
                        _doc.Stampa(ps.Copies, ps.Collate, 0, 0, ps)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Stampa", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End Using
        End Sub
    End Class

End Namespace
