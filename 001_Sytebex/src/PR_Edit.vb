''' <summary>
''' Edits one item of a four-type hierarchy chosen by tipo ("L", "M", "R", "E"). The item has five
''' language descriptions and two in-memory lists of parent and child links, each shown in its own
''' grid. Aggiorna is the one routine run after any change of tipo or codice: it sets the menus,
''' refills the combo, loads or clears the item and picks a state through CambiaStato. Any user edit
''' puts the form in the "modificato" state, which locks navigation until Salva writes the
''' descriptions and both lists together, or Annulla reloads. _formAttivo must be false while code
''' fills controls, so the change events those fills raise neither load records nor mark the item
''' modified.
''' </summary>
Public Class PR_Edit
    ''' <summary>
    ''' Item type, one of "L", "M", "R", "E". The caller sets it before the form loads and the menus
    ''' change it. It filters the combo list, hides the menu entries for its own type and decides
    ''' which links and periods are allowed.
    ''' </summary>
    Public tipo As String
    ''' <summary>
    ''' Item code: -1 is a new unsaved item, 0 means none chosen (RiempiCombo then takes the first
    ''' listed item), and a positive value loads that item.
    ''' </summary>
    Public codice As Integer
    ''' <summary>
    ''' Parent links kept in memory. Add, remove and period edits change only this list and the
    ''' grid; the database gets it only when Salva passes it to Insert or Update.
    ''' </summary>
    Private _elencoPadri As New List(Of Record_PR_Parenti)
    ''' <summary>
    ''' Child links, handled the same way as the parent list and saved with it.
    ''' </summary>
    Private _elencoFigli As New List(Of Record_PR_Parenti)
    ''' <summary>
    ''' Guard for event handlers. While it is false, CambiaStato and the combo's
    ''' SelectedIndexChanged do nothing, so controls filled from code do not count as user edits.
    ''' </summary>
    Private _formAttivo As Boolean = True
    ''' <summary>
    ''' True only in the "modificato" state. Salva, Annulla and FormClosing each check it before
    ''' acting.
    ''' </summary>
    Private _modificato As Boolean = False

#Region "Controlli"
    ' Gestisco i menu: valuto quelli visibili sulla base della variabile TIPO
    ' E' da chiamare nella LOAD
    Private Sub Aggiorna()
        Try
            ' Every entry is first made visible, so entries hidden for a previous tipo come back
            ' after a type change; then only the pair for the current type is hidden. For example,
            ' with tipo "R" the two Rischio entries are hidden and the other six are shown.
            mnuPR_TrasformaIn_Ditta.Visible = True
            mnuPR_TrasformaIn_Mansione.Visible = True
            mnuPR_TrasformaIn_Rischio.Visible = True
            mnuPR_TrasformaIn_Esame.Visible = True
            mnuPR_Modifica_Ditta.Visible = True
            mnuPR_Modifica_Mansione.Visible = True
            mnuPR_Modifica_Rischio.Visible = True
            mnuPR_Modifica_Esame.Visible = True
            Select Case tipo
                Case "L"
                    mnuPR_TrasformaIn_Ditta.Visible = False
                    mnuPR_Modifica_Ditta.Visible = False
                Case "M"
                    mnuPR_TrasformaIn_Mansione.Visible = False
                    mnuPR_Modifica_Mansione.Visible = False
                Case "R"
                    mnuPR_TrasformaIn_Rischio.Visible = False
                    mnuPR_Modifica_Rischio.Visible = False
                Case "E"
                    mnuPR_TrasformaIn_Esame.Visible = False
                    mnuPR_Modifica_Esame.Visible = False
            End Select
            ' Events are muted while the combo and text boxes are filled, because setting
            ' DataSource or Text fires SelectedIndexChanged and TextChanged.
            _formAttivo = False
            ' New item: the combo is emptied and the fields and lists cleared. The state is then
            ' forced to "modificato" so Salva and Annulla are enabled at once.
            If codice = -1 Then
                ComboBoxTipoPR.DataSource = Nothing
                Reset()
                _formAttivo = True
                CambiaStato("modificato")
            Else
                ' RiempiCombo can turn codice 0 into the first listed code, which is why codice is
                ' tested again after the call.
                RiempiCombo()
                If codice > 0 Then
                    ' Setting SelectedValue fires SelectedIndexChanged, which is ignored here;
                    ' Carica loads the item explicitly instead.
                    ComboBoxTipoPR.SelectedValue = codice
                    Carica()
                    _formAttivo = True
                    CambiaStato("editabile")
                Else
                    ' Reached when codice is still 0 because the list of this type is empty, or
                    ' when it holds another non-positive value. Everything stays read-only until a
                    ' new item is created.
                    Reset()
                    _formAttivo = True
                    CambiaStato("readOnly")
                End If
            End If
            ' Texts are read last because the window title and LabelTipoPR depend on tipo, which
            ' may just have changed.
            LeggiLabel()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ' Gestisco lo stato degli oggetti: lo stato può essere readOnly,editabile o modificato
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            ' Skipped while controls are filled from code. This early exit also leaves _modificato
            ' as it was.
            If _formAttivo = False Then Exit Sub
            ' Each call starts from the unmodified defaults, and only the "modificato" branch sets
            ' the flag back to true.
            _modificato = False
            ' abilito o disabilito voci di menu
            mnuPR_NuovaVoce.Enabled = True
            ' Delete and transform need a saved item, so they stay off for a new item (-1) and for
            ' an empty list (0).
            mnuPR_EliminaVoce.Enabled = codice > 0
            mnuPR_TrasformaVoce.Enabled = codice > 0
            mnuPR_Esplora.Enabled = True
            mnuPR_Modifica.Enabled = True
            ToolStripButtonSalva.Enabled = False
            ToolStripButtonAnnulla.Enabled = False
            ' disabilito gli oggetti che non possono essere modificati
            Select Case newStato
                Case "readOnly"
                    ' Read-only disables the whole panel and drops the required-field color from
                    ' the first language label.
                    FunzioniGen.abilitaOggetti(Panel1, False, False)
                    Label_Lingua1.ForeColor = SystemColors.ControlText
                Case "editabile"
                    FunzioniGen.abilitaOggetti(Panel1, True, False)
                    ' L items take no parents, since ButtonPadriAdd exits for L, so their parent
                    ' box stays disabled even when the rest is editable.
                    If tipo = "L" Then FunzioniGen.abilitaOggetti(GroupBoxPadri, False, False)
                    ' The first language label gets the required-field color, matching the only
                    ' required check in Salva.
                    Label_Lingua1.ForeColor = FunzioniLoc.coloreCampoObbligatorio
                Case "modificato"
                    _modificato = True
                    FunzioniGen.abilitaOggetti(Panel1, True, False)
                    If tipo = "L" Then FunzioniGen.abilitaOggetti(GroupBoxPadri, False, False)
                    Label_Lingua1.ForeColor = FunzioniLoc.coloreCampoObbligatorio
                    ' While edits are pending, the combo and all navigation menus are locked. The
                    ' user cannot load another item and lose changes without going through Salva
                    ' or Annulla.
                    ComboBoxTipoPR.Enabled = False
                    mnuPR_NuovaVoce.Enabled = False
                    mnuPR_EliminaVoce.Enabled = False
                    mnuPR_TrasformaVoce.Enabled = False
                    mnuPR_Esplora.Enabled = False
                    mnuPR_Modifica.Enabled = False
                    ToolStripButtonSalva.Enabled = True
                    ToolStripButtonAnnulla.Enabled = True
            End Select
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    ' Leggo le voci nella lingua corrente
    Private Sub LeggiLabel()
        ' Each text comes from VociLingua, which takes an id and a default text. The title is the
        ' base caption plus the type name, and LabelTipoPR shows the same type name.
        Me.Text = systemDB.VociLingua(1091, "Profili di Rischio")
        Select Case tipo
            Case "L"
                Me.Text &= " - " & systemDB.VociLingua(1096, "Aziende/Reparti")
                LabelTipoPR.Text = systemDB.VociLingua(1096, "Aziende/Reparti")
            Case "M"
                Me.Text &= " - " & systemDB.VociLingua(1097, "Lavorazioni/Mansioni")
                LabelTipoPR.Text = systemDB.VociLingua(1097, "Lavorazioni/Mansioni")
            Case "R"
                Me.Text &= " - " & systemDB.VociLingua(1098, "Rischi")
                LabelTipoPR.Text = systemDB.VociLingua(1098, "Rischi")
            Case "E"
                Me.Text &= " - " & systemDB.VociLingua(1099, "Esami")
                LabelTipoPR.Text = systemDB.VociLingua(1099, "Esami")
        End Select
        ' Menu texts pass their current text as the default, so the designer text stays if no
        ' translation is returned.
        mnuPR.Text = systemDB.VociLingua(1091, mnuPR.Text)
        mnuPR_NuovaVoce.Text = systemDB.VociLingua(1103, mnuPR_NuovaVoce.Text) ' "Inserisci nuova voce"
        mnuPR_EliminaVoce.Text = systemDB.VociLingua(1104, mnuPR_EliminaVoce.Text) ' "Elimina voce"
        mnuPR_TrasformaVoce.Text = systemDB.VociLingua(1107, mnuPR_TrasformaVoce.Text) ' "Trasforma voce in"
        mnuPR_TrasformaIn_Ditta.Text = systemDB.VociLingua(1096, mnuPR_TrasformaIn_Ditta.Text) ' "Aziende/Reparti"
        mnuPR_TrasformaIn_Mansione.Text = systemDB.VociLingua(1097, mnuPR_TrasformaIn_Mansione.Text) ' "Lavorazioni/Mansioni"
        mnuPR_TrasformaIn_Rischio.Text = systemDB.VociLingua(1098, mnuPR_Modifica_Rischio.Text) ' "Rischi"
        mnuPR_TrasformaIn_Esame.Text = systemDB.VociLingua(1099, mnuPR_Modifica_Esame.Text) ' "Esami"
        mnuPR_Esplora.Text = systemDB.VociLingua(1092, mnuPR_Esplora.Text) ' "Esplora"
        mnuPR_Modifica.Text = systemDB.VociLingua(1093, mnuPR_Modifica.Text) ' "Modifica"
        mnuPR_Modifica_Ditta.Text = systemDB.VociLingua(1096, mnuPR_Modifica_Ditta.Text) ' "Aziende/Reparti"
        mnuPR_Modifica_Mansione.Text = systemDB.VociLingua(1097, mnuPR_Modifica_Mansione.Text) ' "Lavorazioni/Mansioni"
        mnuPR_Modifica_Rischio.Text = systemDB.VociLingua(1098, mnuPR_Modifica_Rischio.Text) ' "Rischi"
        mnuPR_Modifica_Esame.Text = systemDB.VociLingua(1099, mnuPR_Modifica_Esame.Text) ' "Esami"
        mnuPR_Esci.Text = systemDB.VociLingua(1044, mnuPR_Esci.Text)
        ' All five language labels share one translated word and differ only in the trailing
        ' number.
        Label_Lingua1.Text = systemDB.VociLingua(3002, "Lingua") & " 1"
        Label_Lingua2.Text = systemDB.VociLingua(3002, "Lingua") & " 2"
        Label_Lingua3.Text = systemDB.VociLingua(3002, "Lingua") & " 3"
        Label_Lingua4.Text = systemDB.VociLingua(3002, "Lingua") & " 4"
        Label_Lingua5.Text = systemDB.VociLingua(3002, "Lingua") & " 5"
        GroupBoxDescrizione.Text = ""   '  "Descrizioni"
        GroupBoxPadri.Text = systemDB.VociLingua(1105, GroupBoxPadri.Text) '"Appartiene a:"
        GroupBoxFigli.Text = systemDB.VociLingua(1106, GroupBoxFigli.Text) '"Comprende:"
        ToolStripButtonSalva.Text = systemDB.VociLingua(3014, ToolStripButtonSalva.Text)  ' "Salva"
        ToolStripButtonAnnulla.Text = systemDB.VociLingua(2031, ToolStripButtonAnnulla.Text) ' "Annulla"
        ToolTip1.SetToolTip(ButtonPadriAdd, systemDB.VociLingua(3054, "Nuovo"))
        ToolTip1.SetToolTip(ButtonPadriElimina, systemDB.VociLingua(3598, "Elimina"))
        ToolTip1.SetToolTip(ButtonFigliAdd, systemDB.VociLingua(3054, "Nuovo"))
        ToolTip1.SetToolTip(ButtonFigliElimina, systemDB.VociLingua(3598, "Elimina"))
    End Sub
#End Region

#Region "Caricamento Dati"
    ' Riempio la combo
    Private Sub RiempiCombo()
        Dim dataTb As New DataTable
        Dim dataVi As New DataView
        Try
            ' Only items of the current tipo are loaded, so the combo never offers items of other
            ' types.
            dataTb = systemDB.GetDataTable("PR_elenco", tipo)
            dataVi = dataTb.DefaultView
            ' The sort also decides which item Item(0) returns below.
            dataVi.Sort = "Descrizione"
            With ComboBoxTipoPR
                .DataSource = dataVi
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With
            ' With codice 0 the first item in description order becomes current. For example,
            ' items "BETA" (7) and "ALFA" (3) set codice to 3. An empty list leaves codice at 0,
            ' and Aggiorna then goes read-only.
            If codice = 0 And dataVi.Count > 0 Then
                codice = CInt(dataVi.Item(0)("Codice"))
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub


    Private Sub Reset()
        ' Callers keep _formAttivo false here, so these TextChanged events do not mark the item
        ' modified.
        TextBox_Lingua1.Text = ""
        TextBox_Lingua2.Text = ""
        TextBox_Lingua3.Text = ""
        TextBox_Lingua4.Text = ""
        TextBox_Lingua5.Text = ""
        ' Both link lists are emptied too, and CaricaGriglia then shows two empty grids.
        _elencoPadri.Clear()
        _elencoFigli.Clear()
        CaricaGriglia()
    End Sub


    Private Sub Carica()
        Dim rec As New Record_PR_Lib
        Try
            ' The five descriptions are indexed 0 to 4, one per language box.
            rec = systemDB.Table_PR_Lib_Get(codice, False, "")
            ' Muted here as well, because the combo handler calls Carica while _formAttivo is
            ' true.
            _formAttivo = False
            TextBox_Lingua1.Text = rec.descrizione(0)
            TextBox_Lingua2.Text = rec.descrizione(1)
            TextBox_Lingua3.Text = rec.descrizione(2)
            TextBox_Lingua4.Text = rec.descrizione(3)
            TextBox_Lingua5.Text = rec.descrizione(4)
            ' Events are turned back on before the lists load; the caller then sets the state.
            _formAttivo = True
            ' Both lists are replaced by fresh reads, so unsaved link edits are dropped. Annulla
            ' relies on this through Aggiorna.
            _elencoPadri = systemDB.Table_PR_Lib_GetPR_Parenti(codice, "P", 0, "", False)
            _elencoFigli = systemDB.Table_PR_Lib_GetPR_Parenti(codice, "F", 0, "", False)
            CaricaGriglia()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub CaricaGriglia()
        Dim dataTb As New DataTable, dataTb2 As New DataTable
        Dim dataVi As New DataView, dataVi2 As New DataView
        Dim rec As DataRow
        Dim k As Integer
        Try
            ' Both grids are rebuilt from scratch out of the two lists, each with four columns.
            ' After any add, remove or period edit, the grids match the lists.
            dataTb.Columns.Add("Codice", System.Type.GetType("System.Int32"))
            dataTb.Columns.Add("Tipo", System.Type.GetType("System.String"))
            dataTb.Columns.Add("Descrizione", System.Type.GetType("System.String"))
            dataTb.Columns.Add("Periodo", System.Type.GetType("System.Int32"))
            For k = 0 To _elencoPadri.Count - 1
                rec = dataTb.NewRow
                rec("Codice") = _elencoPadri(k).codice
                rec("Tipo") = _elencoPadri(k).tipo
                rec("Descrizione") = _elencoPadri(k).descrizione
                rec("Periodo") = _elencoPadri(k).periodo
                dataTb.Rows.Add(rec)
            Next
            If Not dataTb Is Nothing Then
                dataVi = dataTb.DefaultView
                dataVi.Sort = "Descrizione"
                ' Parent links of type 'T' stay in the list, and so go back to Update on save, but
                ' are never shown.
                dataVi.RowFilter = "Tipo <> 'T'"
                DataGridViewPadri.DataSource = dataVi
                DataGridViewPadri.Columns.Item("Tipo").HeaderText = systemDB.VociLingua(9999, "Tipo")
                DataGridViewPadri.Columns.Item("Descrizione").HeaderText = systemDB.VociLingua(9999, "Descrizione")
                DataGridViewPadri.Columns.Item("Periodo").HeaderText = systemDB.VociLingua(9999, "Periodo")
            End If
            ' Codice stays bound but hidden. The delete and double-click handlers read it from the
            ' selected row.
            DataGridViewPadri.Columns.Item("Codice").Visible = False
            ' Parent periods are shown only for E items, the one type whose parent periods can be
            ' edited.
            If tipo = "E" Then
                DataGridViewPadri.Columns.Item("Periodo").Visible = True
            Else
                DataGridViewPadri.Columns.Item("Periodo").Visible = False
            End If

            dataTb2.Columns.Add("Codice", System.Type.GetType("System.Int32"))
            dataTb2.Columns.Add("Tipo", System.Type.GetType("System.String"))
            dataTb2.Columns.Add("Descrizione", System.Type.GetType("System.String"))
            dataTb2.Columns.Add("Periodo", System.Type.GetType("System.Int32"))
            For k = 0 To _elencoFigli.Count - 1
                rec = dataTb2.NewRow
                rec("Codice") = _elencoFigli(k).codice
                rec("Tipo") = _elencoFigli(k).tipo
                rec("Descrizione") = _elencoFigli(k).descrizione
                rec("Periodo") = _elencoFigli(k).periodo
                dataTb2.Rows.Add(rec)
            Next
            If Not dataTb2 Is Nothing Then
                dataVi2 = dataTb2.DefaultView
                dataVi2.Sort = "Descrizione"
                DataGridViewFigli.DataSource = dataVi2
                DataGridViewFigli.Columns.Item("Tipo").HeaderText = systemDB.VociLingua(9999, "Tipo")
                DataGridViewFigli.Columns.Item("Descrizione").HeaderText = systemDB.VociLingua(9999, "Descrizione")
                DataGridViewFigli.Columns.Item("Periodo").HeaderText = systemDB.VociLingua(9999, "Periodo")
            End If
            DataGridViewFigli.Columns.Item("Codice").Visible = False
            ' Child periods are shown for R and E items, but only R items can edit them, and only
            ' on E children.
            If tipo = "R" Or tipo = "E" Then
                DataGridViewFigli.Columns.Item("Periodo").Visible = True
            Else
                DataGridViewFigli.Columns.Item("Periodo").Visible = False
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
#End Region

    Private Sub CambiaTipo(ByVal newTipo As String)
        Dim msg As String
        Try
            ' The same type or an unknown letter does nothing and asks nothing.
            If newTipo = tipo Then Exit Sub
            If newTipo <> "L" And newTipo <> "M" And newTipo <> "R" And newTipo <> "E" Then Exit Sub
            msg = systemDB.VociLingua(2068, "ATTENZIONE: tutte le informazioni relative a Padri e Figli andranno perse.")
            msg &= vbCrLf & systemDB.VociLingua(2069, "Modificare il tipo della voce?")
            ' Answering No leaves the item and the form untouched.
            If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, msg) = MsgBoxResult.No Then Exit Sub
            ' A positive result means success. Only then does tipo change, and Aggiorna reloads
            ' the same codice under the new type, with the combo refilled from that type's list.
            If systemDB.Table_PR_Lib_CambiaTipo(codice, newTipo) > 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                tipo = newTipo
                Aggiorna()
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#Region "Form"
    Private Sub PR_Edit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only unsaved edits cause a question. No cancels the close; Yes closes and discards the
        ' edits.
        If _modificato Then
            If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub PR_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FunzioniGen.ColoraForm(Me)
            ' Aggiorna does all first-time setup from the tipo and codice the caller set.
            Aggiorna()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub PR_Edit_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Coloring is applied again after every resize.
        FunzioniGen.ColoraForm(Me)
    End Sub
#End Region

#Region "Bottoni Toolbar"
    Private Sub ToolStripButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSalva.Click
        Dim rec As New Record_PR_Lib
        Dim res As Integer = 0
        Dim errMsg As String = ""
        Try
            ' Nothing is saved unless the state is "modificato"; the button is also disabled in
            ' the other states.
            If _modificato = False Then Exit Sub
            ' Texts in Panel1 go through both helpers before the empty check, so the check sees
            ' the cleaned text.
            FunzioniGen.eliminaSpazi(Panel1)
            FunzioniGen.troncaTesti(Panel1)
            ' Only the first language is required; the other four may stay empty.
            If TextBox_Lingua1.Text = "" Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2053, "Inserire almeno una delle descrizioni"))
                Exit Sub
            End If
            rec.Reset(True)
            rec.codice = codice
            rec.tipo = tipo
            ' Descriptions are stored upper-case in every language.
            rec.descrizione(0) = TextBox_Lingua1.Text.ToUpper
            rec.descrizione(1) = TextBox_Lingua2.Text.ToUpper
            rec.descrizione(2) = TextBox_Lingua3.Text.ToUpper
            rec.descrizione(3) = TextBox_Lingua4.Text.ToUpper
            rec.descrizione(4) = TextBox_Lingua5.Text.ToUpper
            ' -1 means insert; any other code updates. Both calls get the two link lists, so links
            ' are written with the record.
            If codice = -1 Then
                res = systemDB.Table_PR_Lib_Insert(rec, _elencoPadri, _elencoFigli, True, True)
            Else
                res = systemDB.Table_PR_Lib_Update(rec, _elencoPadri, _elencoFigli, True)
            End If
            If res > 0 Then
                ' After an insert, the returned value is the new code, so Aggiorna loads the saved
                ' item as editable. After an update, the same code is reloaded.
                If codice = -1 Then codice = res
                Aggiorna()
            Else
                ' On failure the state stays "modificato", so the edits remain and can be saved
                ' again or cancelled.
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                Exit Sub
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAnnulla.Click
        If _modificato Then
            If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                ' A new item has no record to reload, so codice becomes 0 and Aggiorna shows the
                ' first item of the type. Otherwise Aggiorna rereads the current item, dropping
                ' the edits.
                If codice = -1 Then
                    codice = 0
                End If
                Aggiorna()
            End If
        End If
    End Sub
#End Region

#Region "Modifica degli oggetti"
    Private Sub TextBox_Lingua1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Lingua1.TextChanged
        ' Any typing marks the item modified; the four other language boxes do the same. Text set
        ' by code is ignored through the guard in CambiaStato.
        CambiaStato("modificato")
    End Sub

    Private Sub TextBox_Lingua2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Lingua2.TextChanged
        CambiaStato("modificato")
    End Sub

    Private Sub TextBox_Lingua3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Lingua3.TextChanged
        CambiaStato("modificato")
    End Sub

    Private Sub TextBox_Lingua4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Lingua4.TextChanged
        CambiaStato("modificato")
    End Sub

    Private Sub TextBox_Lingua5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Lingua5.TextChanged
        CambiaStato("modificato")
    End Sub

    Private Sub ComboBoxTipoPR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipoPR.SelectedIndexChanged
        Try
            ' Only user picks reload; Aggiorna and Carica keep the flag false while filling. The
            ' combo is disabled in the "modificato" state, so a pick cannot drop pending edits.
            If _formAttivo = True Then
                codice = CInt(ComboBoxTipoPR.SelectedValue)
                Carica()
                CambiaStato("editabile")
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub



    ' Aggiunge alla lista dei padri quella dello stesso tipo oppure i tipi padri dell'oggetto
    Private Sub ButtonPadriAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPadriAdd.Click
        Dim newTipo As String = "", newDescrizione As String = ""
        Dim tipoCercato As String = ""
        Dim newCodice As Integer = 0
        Dim res As FunzioniLoc.resCascata
        Dim condizateOK As Boolean = False
        Dim rischio As New Record_PR_Parenti
        Dim elem As Record_PR_Parenti ' gestione elementi della lista

        Try

            ' Each type passes its own search key to goCascata. L items have no parents, so the
            ' handler exits for them.
            Select Case tipo
                Case "M" ' cerco Ditte
                    tipoCercato = "2"
                Case "R"
                    tipoCercato = "21"
                Case "E"
                    tipoCercato = "22"
                Case Else
                    Exit Sub
            End Select
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.PR, "", tipoCercato, False)
            ' esito 0 means a pick was made. codice2 holds its type, codice1 its code as text and
            ' testo its description.
            If res.esito = 0 Then
                newTipo = res.codice2
                ' A non-numeric code leaves newCodice at 0, which the checks below reject.
                If IsNumeric(res.codice1) Then newCodice = CInt(res.codice1)
                newDescrizione = res.testo
            Else
                Exit Sub
            End If
            If newTipo = "" Or newDescrizione = "" Then Exit Sub
            ' An item cannot be its own parent.
            If newCodice = 0 Or newCodice = codice Then Exit Sub
            ' Allowed parent types: L for M, M or R for R, R or E for E. For example, picking an L
            ' item for an R item shows the mismatch message.
            Select Case tipo
                Case "M"
                    condizateOK = newTipo = "L"
                Case "R"
                    condizateOK = (newTipo = "M") Or (newTipo = "R")
                Case "E"
                    condizateOK = (newTipo = "R") Or (newTipo = "E")
            End Select
            'Controllo se il tipo è assegnabile
            If condizateOK = False Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2064, "Voce di tipo non congruo"))
                Exit Sub
            End If
            ' Controllo che non sia già presente
            For Each elem In _elencoPadri
                ' Duplicates are matched by code only and dropped without a message.
                If elem.codice = newCodice Then Exit Sub
            Next
            ' Aggiungo alla lista dei padri
            rischio.tipo = newTipo
            rischio.codice = newCodice
            rischio.descrizione = newDescrizione
            ' New links start with period 0; on E items it can be changed later by double-click.
            rischio.periodo = 0
            ' The change stays in memory and reaches the database only through Salva.
            _elencoPadri.Add(rischio)
            CaricaGriglia()
            CambiaStato("modificato")
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ' Elimina il selezionato dalla lista dei padri
    Private Sub ButtonPadriElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPadriElimina.Click
        Dim padreSel As Integer = -1, riga As Integer = -1
        Dim k As Integer
        Try
            ' The code comes from the hidden Codice column of the first selected row. With no
            ' selection it stays -1.
            If DataGridViewPadri.SelectedRows.Count > 0 Then padreSel = CType(DataGridViewPadri.SelectedRows(0).Cells("Codice").Value, Integer)

            For k = 0 To _elencoPadri.Count - 1
                If _elencoPadri(k).codice = padreSel Then
                    riga = k
                    Exit For
                End If
            Next
            If riga >= 0 Then
                'elimino il selezionato
                _elencoPadri.Remove(_elencoPadri(riga))
                CaricaGriglia()
                CambiaStato("modificato")
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ' Aggiunge alla lista dei figli quella dello stesso tipo oppure i tipi figli dell'oggetto
    Private Sub ButtonFigliAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFigliAdd.Click
        Dim newTipo As String = "", newDescrizione As String = ""
        Dim tipoCercato As String = ""
        Dim newCodice As Integer = 0
        Dim res As FunzioniLoc.resCascata
        Dim condizateOK As Boolean = False
        Dim rischio As New Record_PR_Parenti
        Dim elem As Record_PR_Parenti ' gestione elementi della lista

        Try

            ' Each type passes its own search key. Unlike parents, L items can take children.
            Select Case tipo
                Case "L"
                    tipoCercato = "3"
                Case "M"
                    tipoCercato = "5"
                Case "R"
                    tipoCercato = "22"
                Case "E"
                    tipoCercato = "4"
                Case Else
                    Exit Sub
            End Select
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.PR, "", tipoCercato, False)
            If res.esito = 0 Then
                newTipo = res.codice2
                If IsNumeric(res.codice1) Then newCodice = CInt(res.codice1)
                newDescrizione = res.testo
            Else
                Exit Sub
            End If
            If newTipo = "" Or newDescrizione = "" Then Exit Sub
            If newCodice = 0 Or newCodice = codice Then Exit Sub
            ' Allowed child types: M for L, R for M, R or E for R, E for E. R and E items can
            ' therefore link items of their own type on both sides.
            Select Case tipo
                Case "L"
                    condizateOK = newTipo = "M"
                Case "M"
                    condizateOK = newTipo = "R"
                Case "R"
                    condizateOK = (newTipo = "R") Or (newTipo = "E")
                Case "E"
                    condizateOK = (newTipo = "E")
            End Select
            'Controllo se il tipo è assegnabile
            If condizateOK = False Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2064, "Voce di tipo non congruo"))
                Exit Sub
            End If
            ' Controllo che non sia già presente
            For Each elem In _elencoFigli
                ' As with parents, a code already present is ignored silently.
                If elem.codice = newCodice Then Exit Sub
            Next
            ' Aggiungo alla lista dei figli
            rischio.tipo = newTipo
            rischio.codice = newCodice
            rischio.descrizione = newDescrizione
            rischio.periodo = 0
            _elencoFigli.Add(rischio)
            CaricaGriglia()
            CambiaStato("modificato")
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ' Elimina il selezionato dalla lista dei figli
    Private Sub ButtonFigliElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFigliElimina.Click
        Dim padreSel As Integer = -1, riga As Integer = -1
        Dim k As Integer
        Try
            ' Same lookup as for parents, on the children grid and list.
            If DataGridViewFigli.SelectedRows.Count > 0 Then padreSel = CType(DataGridViewFigli.SelectedRows(0).Cells("Codice").Value, Integer)

            For k = 0 To _elencoFigli.Count - 1
                If _elencoFigli(k).codice = padreSel Then
                    riga = k
                    Exit For
                End If
            Next
            If riga >= 0 Then
                'elimino il selezionato
                _elencoFigli.Remove(_elencoFigli(riga))
                CaricaGriglia()
                CambiaStato("modificato")
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ' Modifica periodo assegnato alla voce
    Private Sub DataGridViewPadri_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewPadri.DoubleClick
        Dim padreSel As Integer = -1, riga As Integer = -1
        Dim k As Integer
        Dim rischio As Record_PR_Parenti
        Dim nuovoMessaggio As String
        Dim diversoMessaggio As String
        Try
            ' Parent periods are editable only on E items, and only on R parents; every other case
            ' returns.
            If tipo <> "E" Then Exit Sub
            'recupero l'elemento cui voglio cambiare il periodo
            If DataGridViewPadri.SelectedRows.Count > 0 Then padreSel = CType(DataGridViewPadri.SelectedRows(0).Cells("Codice").Value, Integer)

            For k = 0 To _elencoPadri.Count - 1
                If _elencoPadri(k).codice = padreSel Then
                    riga = k
                    Exit For
                End If
            Next
            If riga >= 0 Then
                rischio = New Record_PR_Parenti
                rischio = _elencoPadri.Item(riga)
                If rischio.tipo = "R" Then

                    nuovoMessaggio = ""

                    diversoMessaggio = systemDB.VociLingua(9999, "Periodo") & " = "
                    ' The box opens with the current period. Cancel returns an empty string, which
                    ' IsNumeric rejects, so nothing changes.
                    nuovoMessaggio = InputBox(diversoMessaggio, My.Application.Info.Title, rischio.periodo.ToString)
                    If IsNumeric(nuovoMessaggio) Then
                        ' Values under 1000 are accepted. For example, "12" sets period 12 and
                        ' marks the item modified, while "1500" is ignored.
                        If CInt(nuovoMessaggio) < 1000 Then
                            rischio.periodo = CShort(nuovoMessaggio)
                            ' The entry is removed and the edited record added back at the end.
                            ' The grid sorts by description, so the move does not show.
                            _elencoPadri.Remove(_elencoPadri.Item(riga))
                            _elencoPadri.Add(rischio)
                            CaricaGriglia()
                            CambiaStato("modificato")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ' Modifica periodo assegnato alla voce
    Private Sub DataGridViewFigli_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewFigli.DoubleClick
        Dim padreSel As Integer = -1, riga As Integer = -1
        Dim k As Integer
        Dim rischio As Record_PR_Parenti
        Dim nuovoMessaggio As String
        Dim diversoMessaggio As String
        Try
            ' Mirrors the parent case: R items edit the period of their E children.
            If tipo <> "R" Then Exit Sub
            'recupero l'elemento cui voglio cambiare il periodo
            If DataGridViewFigli.SelectedRows.Count > 0 Then padreSel = CType(DataGridViewFigli.SelectedRows(0).Cells("Codice").Value, Integer)

            For k = 0 To _elencoFigli.Count - 1
                If _elencoFigli(k).codice = padreSel Then
                    riga = k
                    Exit For
                End If
            Next
            If riga >= 0 Then
                rischio = New Record_PR_Parenti
                rischio = _elencoFigli.Item(riga)
                If rischio.tipo = "E" Then

                    nuovoMessaggio = ""

                    diversoMessaggio = systemDB.VociLingua(9999, "Periodo") & " = "
                    nuovoMessaggio = InputBox(diversoMessaggio, My.Application.Info.Title, rischio.periodo.ToString)
                    If IsNumeric(nuovoMessaggio) Then
                        If CInt(nuovoMessaggio) < 1000 Then
                            ' Same limit as for parents: only numbers under 1000 are stored.
                            rischio.periodo = CShort(nuovoMessaggio)
                            _elencoFigli.Remove(_elencoFigli.Item(riga))
                            _elencoFigli.Add(rischio)
                            CaricaGriglia()
                            CambiaStato("modificato")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub
#End Region

#Region "Menu principale"
    Private Sub mnuPR_NuovaVoce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_NuovaVoce.Click
        Try
            ' -1 puts Aggiorna in new-item mode, with empty fields and lists, a cleared combo and
            ' the "modificato" state.
            codice = -1
            Aggiorna()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuPR_EliminaVoce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_EliminaVoce.Click
        Dim msg As String
        Try
            ' There is nothing to delete with no current item; the menu is also disabled unless
            ' codice is positive.
            If codice = 0 Then Exit Sub
            msg = systemDB.VociLingua(2066, "Eliminare la voce?")
            If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, msg) = MsgBoxResult.No Then Exit Sub
            ' After a successful delete, codice 0 makes Aggiorna select the first remaining item
            ' of the type, or go read-only if none remain.
            If systemDB.Table_PR_Lib_Delete(codice, True) > 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                codice = 0
                Aggiorna()
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuPR_TrasformaIn_Ditta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_TrasformaIn_Ditta.Click
        Try
            ' Aggiorna hides the entry for the current type, and CambiaTipo also ignores the same
            ' type.
            CambiaTipo("L")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuPR_TrasformaIn_Mansione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_TrasformaIn_Mansione.Click
        Try
            CambiaTipo("M")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuPR_TrasformaIn_Rischio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_TrasformaIn_Rischio.Click
        Try
            CambiaTipo("R")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuPR_TrasformaIn_Esame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_TrasformaIn_Esame.Click
        Try
            CambiaTipo("E")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuPR_Esplora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_Esplora.Click
        Dim newTipo As String = ""
        Dim newCodice As Integer = 0
        Dim res As FunzioniLoc.resCascata

        Try
            ' The search is not limited to the current tipo, so the pick can be of any of the four
            ' types.
            res = FunzioniLoc.goCascata(FunzioniLoc.TipoCascata.PR, "", "1", False)
            If res.esito = 0 Then
                newTipo = res.codice2
                If IsNumeric(res.codice1) Then newCodice = CInt(res.codice1)
            End If

            ' The pick must be a known type with a non-zero code. Then both tipo and codice
            ' switch, and Aggiorna loads that item with the menus for its type.
            If (newTipo = "L" Or newTipo = "M" Or newTipo = "R" Or newTipo = "E") And newCodice <> 0 Then
                tipo = newTipo
                codice = newCodice
                Aggiorna()
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuPR_Modifica_Ditta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_Modifica_Ditta.Click
        Try
            ' Switches to the L list with codice 0, so Aggiorna shows its first item, or goes
            ' read-only if the list is empty. The M, R and E entries below work the same way.
            tipo = "L"
            codice = 0
            Aggiorna()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuPR_Modifica_Mansione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_Modifica_Mansione.Click
        Try
            tipo = "M"
            codice = 0
            Aggiorna()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuPR_Modifica_Rischio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_Modifica_Rischio.Click
        Try
            tipo = "R"
            codice = 0
            Aggiorna()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuPR_Modifica_Esame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_Modifica_Esame.Click
        Try
            tipo = "E"
            codice = 0
            Aggiorna()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuPR_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPR_Esci.Click
        ' Closing goes through FormClosing, which asks first when edits are unsaved.
        Me.Close()
    End Sub
#End Region

End Class
