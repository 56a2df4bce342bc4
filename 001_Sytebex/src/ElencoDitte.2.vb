' Refreshes the firm-list form: Aggiorna reloads labels, fills the level and company filter
' combos, enables the controls in Panel1, then shows or hides print and utility menu items
' according to custom permission flags and the current user's role. AggiornaSelezionati writes the
' count of selected grid rows out of the total into a label. Each method catches its own
' exceptions and reports them through ExceptionMessage instead of passing them to the caller.
Imports Sytebex.FunzioniLoc
Imports Sytebex.FunzioniGen
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports GestioneDB.DBGeneric
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class ElencoDitte
    Inherits System.Windows.Forms.Form

    Public Sub Aggiorna()
        Try
            Me.LeggiLabel()
            ' RiempiCombo handles its own errors, so a failing query there still lets the panel be
            ' enabled and the menu flags below be applied.
            Call RiempiCombo()
            Call abilitaOggetti(Me.Panel1, True)

            ' This item is hidden unconditionally, regardless of any permission flag.
            mnuStampe_RegEsposti_Modelli.Visible = False
            mnuStampe_ElencoGiudizi.Visible = VersioniCustom.CustPermesso("stampa_elencoGiudizi")
            ' The single "modulo_1" flag drives several items at once: the duty list print, the
            ' three utility entries and the Excel toolbar button.
            mnuStampe_ElencoMansioni.Visible = VersioniCustom.CustPermesso("modulo_1")

            mnuStampe_AnagDitte.Visible = VersioniCustom.CustPermesso("stampa_anag_ditta")
            mnuStampe_TelDitte.Visible = VersioniCustom.CustPermesso("stampa_tel_ditta")

            mnuUtil_Prestazioni.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuUtil_Elenchi.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuUtil_Allegati.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuProgrDitta.Visible = VersioniCustom.CustPermesso("prog_ditta")
            mnuScadenzaDitta.Visible = VersioniCustom.CustPermesso("scadenza_ditta")

            ToolStripButtonExcel.Visible = VersioniCustom.CustPermesso("modulo_1")

            ' This relies on the numeric order of TipoUtente: every role above Amministratore_Light
            ' loses these prints. They are disabled but stay visible.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                mnuStampe_DOSP.Enabled = False
                mnuStampe_UltimaVisita.Enabled = False
                mnuStampe_CartellaNew.Enabled = False
                mnuStampe_CartellaOld.Enabled = False
            End If
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub AggiornaSelezionati()
        Dim sel As Integer = 0
        Dim tot As Integer = 0
        Try
            tot = Me.DataGridElenco.RowCount
            sel = Me.DataGridElenco.SelectedRows.Count
            ' With 3 of 40 rows selected the label reads the language entry followed by ": 3/40".
            Me.LabelSelezionati.Text = systemDB.get_VociLingua(5672, "Selezionati") + ": " + sel.ToString + "/" + tot.ToString
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub RiempiCombo()
        Dim dtl As DataTable = New DataTable
        Dim dtc As DataTable = New DataTable
        Dim dta As DataTable = New DataTable
        Dim dty As DataTable = New DataTable

        Try

            ' The level combo is not cleared after binding, unlike the three company combos, so it
            ' keeps whatever item binding selects.
            dtl = archivioDB.GetDataTable("ElencoLivelli_tutti")
            With Me.ComboBoxLivello
                .DataSource = dtl
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            ' The three company combos come from the same query and differ only in the third
            ' argument, 1, 2 or 3, and each uses RagSoc as both value and displayed text.
            dtc = archivioDB.GetDataTable("ListaDitteLivello", , 1)
            With Me.ComboBoxComparto
                .DataSource = dtc
                .ValueMember = "RagSoc"
                .DisplayMember = "RagSoc"
            End With
            ' Clearing Text after binding leaves the combo with no visible choice, so the filter
            ' starts empty.
            Me.ComboBoxComparto.Text = ""

            dta = archivioDB.GetDataTable("ListaDitteLivello", , 2)
            With Me.ComboBoxArea
                .DataSource = dta
                .ValueMember = "RagSoc"
                .DisplayMember = "RagSoc"
            End With
            Me.ComboBoxArea.Text = ""

            dty = archivioDB.GetDataTable("ListaDitteLivello", , 3)
            With Me.ComboBoxAzienda
                .DataSource = dty
                .ValueMember = "RagSoc"
                .DisplayMember = "RagSoc"
            End With
            Me.ComboBoxAzienda.Text = ""

        Catch ex As Exception
            ' The error is shown and swallowed, so Aggiorna carries on with the remaining steps.
            Call ExceptionMessage(ex)
        End Try

    End Sub

End Class
