''' <summary>
''' Edits the three text rows stored in archivioDB for the code in codice when tipo is "INT". On
''' load the form translates its captions, clears the boxes and fills them from the stored records,
''' then returns to read-only state. Typing in any box marks the form modified and enables both save
''' commands, and closing a modified form asks for confirmation. Saving builds a record for each row
''' from the trimmed text, sends the valid ones to Table_File_Save and closes the form when the
''' result is positive.
''' </summary>
Public Class Text3_Edit
    Public tipo As String
    Public codice As String
    'stato
    Private _modificato As Boolean = False

    Private Sub Aggiorna()
        Try

            ' Reset and Carica set the boxes' Text, which raises TextChanged and switches to
            ' "edit", so the read-only switch must come last or a freshly opened form would count
            ' as modified.
            Reset()
            If (tipo = "INT" And Not codice = "") Then
                Carica()
            End If
            CambiaStato("readOnly")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    'PRIVATE

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            ' Any string other than "readOnly" or "edit" changes nothing. Menu item and toolbar
            ' button are always enabled together with the modified flag.
            Select Case newStato
                Case "readOnly"
                    _modificato = False

                    mnuFile_Salva.Enabled = False
                    ToolStripButtonSalva.Enabled = False

                Case "edit"
                    _modificato = True

                    mnuFile_Salva.Enabled = True
                    ToolStripButtonSalva.Enabled = True

            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Legge le etichette della form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LeggiLabel()
        Dim NomeStruttura As String = ""

        If tipo = "INT" Then
            Dim codiceInt As Integer = 0
            NomeStruttura = ""

            'codice intero
            codiceInt = CInt(codice)

            'leggo la descrizione della struttura
            NomeStruttura = systemDB.get_VociLinguaElenco("NomeStampa", codiceInt)

            'assegno il titolo
            Me.Text = NomeStruttura

        End If


        ' Each caption is looked up with 9999 and its current text, so the designer text goes in
        ' as the fallback.
        mnuFile.Text = systemDB.get_VociLingua(9999, mnuFile.Text)
        mnuFile_Salva.Text = systemDB.get_VociLingua(9999, mnuFile_Salva.Text)
        mnuFile_Esci.Text = systemDB.get_VociLingua(9999, mnuFile_Esci.Text)

        LabelRiga1.Text = systemDB.get_VociLingua(9999, LabelRiga1.Text)
        LabelRiga2.Text = systemDB.get_VociLingua(9999, LabelRiga2.Text)
        LabelRiga3.Text = systemDB.get_VociLingua(9999, LabelRiga3.Text)

        ToolStripButtonSalva.Text = systemDB.get_VociLingua(9999, ToolStripButtonSalva.Text)

    End Sub

    Private Sub Reset()
        TextBoxRiga1.Text = ""
        TextBoxRiga2.Text = ""
        TextBoxRiga3.Text = ""
    End Sub

    Private Sub Carica()
        Try
            If tipo = "INT" Then
                ' The list holds every stored record of this code with type "INT", one per row.
                Dim listInt As List(Of Record_File) = archivioDB.Table_File_Get(codice, "INT", -99, "@@@@@", "@@@@@")

                For Each recInt As Record_File In listInt
                    Dim cValore As String = ""

                    ' A stored "@@@@@" shows as an empty box.
                    If Not recInt.valore = "@@@@@" Then
                        cValore = recInt.valore
                    End If

                    ' Rows other than 1 to 3 are ignored, and a row with no record keeps the empty
                    ' text left by Reset.
                    Select Case recInt.riga
                        Case 1
                            TextBoxRiga1.Text = cValore
                        Case 2
                            TextBoxRiga2.Text = cValore
                        Case 3
                            TextBoxRiga3.Text = cValore
                    End Select
                Next

            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    'FORM

	Private Sub Text3_Edit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' No prompt when nothing was edited or after a successful save. Answering No cancels the
		' close and keeps the edits.
		If _modificato Then
			If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
				e.Cancel = True
				Exit Sub
			End If
		End If
	End Sub

    Private Sub Text3_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
			ColoraForm(Me)

			'prendo le scritte del form
			LeggiLabel()

			'imposto le caselle di testo e le combo
			Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub Text3_EditEdit_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Colours are applied again on every resize as well as on load.
        ColoraForm(Me)
    End Sub

    'MENU

    Private Sub mnuFile_Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Salva.Click
        'recordset
        Dim wRecInt As Record_File
        Dim wRecsInt As New List(Of Record_File)
        wRecInt = New Record_File

        Dim nResult As Integer = 0
        Dim cValore As String = ""

        Try
            wRecsInt.Clear()

            'creo una serie di recordset per salvarci sù
            For nRiga As Integer = 1 To 3
                'azzero il recordset
                wRecInt.Reset(False)

                wRecInt.codice = codice
                wRecInt.tipo = "INT"
                wRecInt.riga = nRiga

                Select Case nRiga
                    Case 1
                        cValore = TextBoxRiga1.Text.Trim
                    Case 2
                        cValore = TextBoxRiga2.Text.Trim
                    Case 3
                        cValore = TextBoxRiga3.Text.Trim
                End Select
                wRecInt.valore = cValore
                ' Both references are saved as "*".
                wRecInt.rif1 = "*"
                wRecInt.rif2 = "*"

                'se è valido lo aggiungo alla lista
                If wRecInt.DatiValidi(False) Then
                    wRecsInt.Add(wRecInt)
                End If
            Next

            'salvo
            If wRecsInt.Count > 0 Then
                ' If no record is valid nothing is saved, nResult stays 0 and the form stays open.
                nResult = archivioDB.Table_File_Save(wRecsInt, True)
            End If

            If nResult > 0 Then
                ' The flag is cleared before closing so FormClosing does not ask to discard
                ' changes that were just saved.
                _modificato = False
                Me.mnuFile_Esci_Click(sender, e)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub mnuFile_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Esci.Click
        Me.Close()
    End Sub

    Private Sub TextBoxRiga1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRiga1.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxRiga2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRiga2.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxRiga3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRiga3.TextChanged
        CambiaStato("edit")
    End Sub

    'TOOLBAR
    Private Sub ToolStripButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSalva.Click
        ' The toolbar button runs the same save as the menu item.
        Me.mnuFile_Salva_Click(sender, e)
    End Sub
End Class
