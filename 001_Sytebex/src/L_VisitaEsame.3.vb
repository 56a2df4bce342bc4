' Loads and shows an exam-visit record in a form. On Load the form is coloured, its tab pages are
' set up, and then Aggiorna rebuilds everything in stages while the main menu progress bar
' advances. RiempiCombo builds in-memory code/description tables from language lists and binds
' them to combo boxes; exam code 23 gets three extra audit lists. CambiaStato stores the state in
' _stato, sets _modificato, and enables or disables Panel1's controls and the toolbar buttons.
' FormClosing reads _modificato to decide whether to ask before the form closes.
Imports GestioneDB
Imports System.ComponentModel
Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form



#Region "Database"

    ''' <summary>
    ''' Rebuilds the form in three stages: combos, data, then state and title. The progress bar
    ''' moves once before each stage and once at the end. Any exception goes to ExceptionMessage,
    ''' and the Finally turns the bar off even when a stage fails.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)

            MainMenu.ProgressBar_Incrementa()
            ' _formAttivo is False only while the combos are filled, because setting DataSource
            ' and SelectedIndex raises selection events. It is True again before Carica runs.
            _formAttivo = False
            RiempiCombo()
            _formAttivo = True

            MainMenu.ProgressBar_Incrementa()
            Carica()

            MainMenu.ProgressBar_Incrementa()
            ' editabile picks the starting state. Choosing "edit" also sets _modificato to True
            ' inside CambiaStato, so closing will prompt even if nothing was typed.
            If editabile = True Then
                CambiaStato("edit")
            Else
                CambiaStato("readOnly")
            End If
            ' The window title is taken from etichetta after LeggiLabel has run.
            LeggiLabel()
            Me.Text = etichetta
            MainMenu.ProgressBar_Incrementa()
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub


    ''' <summary>
    ''' Every list is a DataTable with an Int32 Codice column as the value member and a String
    ''' Descrizione column as the display member, so SelectedValue returns the integer code. An
    ''' exception stops the filling, is reported, and is swallowed, so combos after the failing one
    ''' stay unbound.
    ''' </summary>
    Private Sub RiempiCombo()
        Dim dt As New DataTable
        Dim dtAudit_1 As New DataTable
        Dim dtAudit_2 As New DataTable
        Dim dtAudit_3 As New DataTable
        Dim numerovoci As Integer
        Dim riga As DataRow

        Try
            With dt
                .Columns.Add("Codice", System.Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", System.Type.GetType("System.String"))
                ' The status list always has three entries, with codes 0, 1 and 2. Each entry's
                ' text comes from the "EsitoEsame" language list at the same index.
                For i As Integer = 0 To 2
                    riga = .NewRow()
                    riga("Codice") = i
                    riga("Descrizione") = systemDB.VociLinguaElenco("EsitoEsame", i)
                    .Rows.Add(riga)
                Next
            End With
            With ComboBoxStatoEsame
                .DataSource = dt
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            ' The status combo starts on the entry with code 0 before Carica runs.
            ComboBoxStatoEsame.SelectedIndex = 0

            ' Audit lists are built only when the current exam code is 23. For any other exam,
            ' ComboBox23_0, ComboBox23_1 and ComboBox23_2 get no data source.
            Select Case actEsame.codEsame
                Case 23
                    With dtAudit_1
                        .Columns.Add("Codice", System.Type.GetType("System.Int32"))
                        .Columns.Add("Descrizione", System.Type.GetType("System.String"))
                        ' Calling VociLinguaElenco with index -1 returns the number of entries,
                        ' and items are then read from 1 to that number, so audit codes start at
                        ' 1, unlike the status list. For example, a count of 4 gives rows with
                        ' codes 1, 2, 3 and 4. A count of 0 or less skips the loop and binds an
                        ' empty table.
                        numerovoci = systemDB.VociLinguaElenco("AuditC_1", -1)
                        For i As Integer = 1 To numerovoci
                            riga = .NewRow()
                            riga("Codice") = i
                            riga("Descrizione") = systemDB.VociLinguaElenco("AuditC_1", i)
                            .Rows.Add(riga)
                        Next
                    End With
                    With ComboBox23_0
                        .DataSource = dtAudit_1
                        .ValueMember = "Codice"
                        .DisplayMember = "Descrizione"
                    End With
                    ' The second and third lists follow the same count-then-fill pattern, using
                    ' AuditC_2 for ComboBox23_1 and AuditC_3 for ComboBox23_2.
                    With dtAudit_2
                        .Columns.Add("Codice", System.Type.GetType("System.Int32"))
                        .Columns.Add("Descrizione", System.Type.GetType("System.String"))
                        numerovoci = systemDB.VociLinguaElenco("AuditC_2", -1)
                        For i As Integer = 1 To numerovoci
                            riga = .NewRow()
                            riga("Codice") = i
                            riga("Descrizione") = systemDB.VociLinguaElenco("AuditC_2", i)
                            .Rows.Add(riga)
                        Next
                    End With
                    With ComboBox23_1
                        .DataSource = dtAudit_2
                        .ValueMember = "Codice"
                        .DisplayMember = "Descrizione"
                    End With
                    With dtAudit_3
                        .Columns.Add("Codice", System.Type.GetType("System.Int32"))
                        .Columns.Add("Descrizione", System.Type.GetType("System.String"))
                        numerovoci = systemDB.VociLinguaElenco("AuditC_3", -1)
                        For i As Integer = 1 To numerovoci
                            riga = .NewRow()
                            riga("Codice") = i
                            riga("Descrizione") = systemDB.VociLinguaElenco("AuditC_3", i)
                            .Rows.Add(riga)
                        Next
                    End With
                    With ComboBox23_2
                        .DataSource = dtAudit_3
                        .ValueMember = "Codice"
                        .DisplayMember = "Descrizione"
                    End With
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When _modificato is True, the user is asked whether to discard the changes. The prompt uses
    ''' language entry 5574, with the Italian text as fallback. Answering No sets e.Cancel, so the
    ''' form stays open. If the prompt throws, the error is shown and closing goes ahead.
    ''' </summary>
    Private Sub L_VisitaEsame_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _modificato Then
                If Messaggio(tipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = Microsoft.VisualBasic.MsgBoxResult.No Then e.Cancel = True : Exit Sub
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#End Region
#Region "Abilitazioni e Autorizzazioni"

    ''' <summary>
    ''' Colouring and tab-page setup run before Aggiorna loads data and applies the state. An error
    ''' in these first two steps is shown, and the rest of the method is skipped.
    ''' </summary>
    Private Sub L_VisitaEsame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)
            visualizzaTabPage()
            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' ColoraForm runs again on every resize.
    ''' </summary>
    Private Sub L_VisitaEsame_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Only "readOnly" and "edit" change _modificato and Panel1's controls. Any other string is
    ''' still stored in _stato, and the toolbar lines below then treat it as neither state, with
    ''' print and save both disabled.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            Select Case _stato
                Case "readOnly"
                    _modificato = False
                    abilitaOggetti(Panel1, False, False)
                Case "edit"
                    _modificato = True
                    abilitaOggetti(Panel1, True, False)
            End Select
            ' The Q print button is visible only for exams whose tipo is "Q", and it is enabled
            ' only in read-only state. Save-and-exit is enabled only in edit state, while
            ' cancel-and-exit is enabled in every state.
            StampaQToolStripButton.Visible = (actEsame.tipo = "Q")
            StampaQToolStripButton.Enabled = (_stato = "readOnly")

            SalvaEsciToolStripButton.Enabled = (_stato = "edit")
            AnnullaEsciToolStripButton.Enabled = True
            ' When system parameter SysBloccaMenuCascata is "S", this fixed set of text boxes is
            ' disabled. The block runs after abilitaOggetti on every state change, so it overrides
            ' whatever that call set for these boxes, including in edit state. Nothing in this
            ' method enables them again.
            If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
                Me.TextBox6_0.Enabled = False
                Me.TextBox6_1.Enabled = False
                Me.TextBox6_2.Enabled = False
                Me.TextBox6_3.Enabled = False
                Me.TextBox6_4.Enabled = False
                Me.TextBox6_5.Enabled = False
                Me.TextBox6_6.Enabled = False
                Me.TextBox6_7.Enabled = False
                Me.TextBox6_8.Enabled = False
                Me.TextBox6_9.Enabled = False
                Me.TextBox7_0.Enabled = False
                Me.TextBox7_1.Enabled = False
                Me.TextBox7_2.Enabled = False
                Me.TextBox7_3.Enabled = False
                Me.TextBox8_0.Enabled = False
                Me.TextBox8_1.Enabled = False
                Me.TextBox8_3.Enabled = False
                Me.TextBox9_0.Enabled = False
                Me.TextBox9_1.Enabled = False
                Me.TextBox9_2.Enabled = False
                Me.TextBox9_3.Enabled = False
                Me.TextBox9_4.Enabled = False
                Me.TextBox9_5.Enabled = False
                Me.TextBox10_0.Enabled = False
                Me.TextBox10_1.Enabled = False
                Me.TextBox10_2.Enabled = False
                Me.TextBox10_3.Enabled = False
                Me.TextBox10_4.Enabled = False
                Me.TextBox10_5.Enabled = False
                Me.TextBox10_6.Enabled = False
                Me.TextBox10_7.Enabled = False
                Me.TextBox11_0.Enabled = False
                Me.TextBox11_1.Enabled = False
                Me.TextBox11_2.Enabled = False
                Me.TextBox11_3.Enabled = False
                Me.TextBox11_4.Enabled = False
                Me.TextBox11_5.Enabled = False
                Me.TextBox11_6.Enabled = False
                Me.TextBox11_7.Enabled = False
                Me.TextBox11_8.Enabled = False
                Me.TextBox11_9.Enabled = False
                Me.TextBox11_10.Enabled = False
                Me.TextBox11_11.Enabled = False
                Me.TextBox11_12.Enabled = False
                Me.TextBox11_13.Enabled = False
                Me.TextBox11_14.Enabled = False
                Me.TextBox11_15.Enabled = False
                Me.TextBox11_16.Enabled = False
                Me.TextBox11_17.Enabled = False
                Me.TextBox11_18.Enabled = False
                Me.TextBox11_19.Enabled = False
                Me.TextBox11_20.Enabled = False
                Me.TextBox11_21.Enabled = False
                Me.TextBox11_22.Enabled = False
                Me.TextBox11_23.Enabled = False
                Me.TextBox11_24.Enabled = False
                Me.TextBox11_25.Enabled = False
                Me.TextBox11_26.Enabled = False
                Me.TextBox11_27.Enabled = False
                Me.TextBox11_28.Enabled = False
                Me.TextBox11_29.Enabled = False
                Me.TextBox11_30.Enabled = False
                Me.TextBox11_31.Enabled = False
                Me.TextBox11_32.Enabled = False
                Me.TextBox11_33.Enabled = False
                Me.TextBox12_0.Enabled = False
                Me.TextBox12_1.Enabled = False
                Me.TextBox12_2.Enabled = False
                Me.TextBox12_3.Enabled = False
                Me.TextBox12_4.Enabled = False
                Me.TextBox12_5.Enabled = False
                Me.TextBox12_6.Enabled = False
                Me.TextBox12_7.Enabled = False
                Me.TextBox12_8.Enabled = False
                Me.TextBox12_9.Enabled = False
                Me.TextBox12_10.Enabled = False
                Me.TextBox12_11.Enabled = False
                Me.TextBox12_12.Enabled = False
                Me.TextBox12_13.Enabled = False
                Me.TextBox12_14.Enabled = False
                Me.TextBox12_15.Enabled = False
                Me.TextBox12_16.Enabled = False
                Me.TextBox12_17.Enabled = False
                Me.TextBox12_18.Enabled = False
                Me.TextBox13_0.Enabled = False
                Me.TextBox13_1.Enabled = False
                Me.TextBox13_2.Enabled = False
                Me.TextBox13_3.Enabled = False
                Me.TextBox13_4.Enabled = False
                Me.TextBox13_5.Enabled = False
                Me.TextBox13_6.Enabled = False
                Me.TextBox13_7.Enabled = False
                Me.TextBox13_8.Enabled = False
                Me.TextBox13_9.Enabled = False
                Me.TextBox14_0.Enabled = False
                Me.TextBox14_1.Enabled = False
                Me.TextBox15_0.Enabled = False
                Me.TextBox15_1.Enabled = False
                Me.TextBox15_2.Enabled = False
                Me.TextBox15_3.Enabled = False
                Me.TextBox16_0.Enabled = False
                Me.TextBox16_1.Enabled = False
                Me.TextBox16_2.Enabled = False
                Me.TextBox16_3.Enabled = False
                Me.TextBox16_4.Enabled = False
                Me.TextBox22_0.Enabled = False
                Me.TextBox22_1.Enabled = False
                Me.TextBox22_2.Enabled = False
                Me.TextBox22_3.Enabled = False
                Me.TextBox22_4.Enabled = False
                Me.TextBox22_5.Enabled = False
                Me.TextBox23_5.Enabled = False
                Me.TextBox23_6.Enabled = False
                Me.TextBox23_7.Enabled = False
                Me.TextBox23_8.Enabled = False
                Me.TextBox23_9.Enabled = False
                Me.TextBox23_10.Enabled = False
                Me.TextBox23_11.Enabled = False
                Me.TextBox23_12.Enabled = False
            End If
            ' Lookup buttons 7_4 and 7_5 are hidden after every state change, whatever the new
            ' state is.
            Me.ButtonLookup7_4.Visible = False
            Me.ButtonLookup7_5.Visible = False
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub


#End Region

End Class
