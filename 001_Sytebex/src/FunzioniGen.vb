Imports System.IO

''' <summary>
''' Shared helpers for a Windows Forms application: message boxes with a beep, a character-shifting
''' text transform keyed by a fixed string, string helpers for quoting, line wrapping, keypress
''' filtering and list gaps, and recursive walkers that trim, truncate, lock or restyle the controls
''' inside a Panel, TabPage or GroupBox. Most routines catch their own exceptions and pass them to
''' ExceptionMessage, which logs the error, copies its text to the clipboard and shows a critical
''' box through Messaggio; the routine then returns a neutral value such as "", "ERR" or an empty
''' list. The walker overloads call one another: the Panel form descends into GroupBoxes and the
''' pages of a TabControl, while the TabPage and GroupBox forms descend only into GroupBoxes.
''' Styling depends on whether systemDB returns "CL" for LocTemaVisuale, which is read again for
''' each control.
''' </summary>
Module FunzioniGen

    ''' <summary>
    ''' Chooses the MsgBoxStyle that Messaggio builds; any value outside 1..5 reaches its Case Else
    ''' and shows a plain OkOnly box.
    ''' </summary>
    Public Enum TipoMsg
        Critical = 1
        Exclamation = 2
        Info = 3
        YesNo = 4
        YesNoCancel = 5
    End Enum

    ''' <summary>
    ''' Livello di abilitazione dell'utente (Utente.Tipo), codici 1..3 come l'elenco "TipoUtente"
    ''' </summary>
    Public Enum TipoUtente As Short
        Amministratore = 1
        Amministratore_Light = 2
        StdUser = 3
    End Enum

    Public Const defaultString As String = "@@@@@"
    Public Const defaultShort As Short = -99
    Public Const defaultInteger As Integer = -99
    Public Const defaultDouble As Double = -99.99
    Public Const defaultDate As Date = #1/1/1900#
    Public Const dateDefaultOttocento As Date = #1/1/1800#
    Public Const dateDefaultDuemila As Date = #1/1/2000#

    Public Const bckdrPwd As String = "¿ÆÂÅ¹Ã¸Â¹" & ChrW(&HAD) & "¯" & ChrW(&HAD) & "¼³³"


    ''' <summary>
    ''' Shifts each character code of origine by the code of a key character: "+" adds and "-"
    ''' subtracts, so running "-" on a "+" result gives back the input while every code stays in
    ''' 0..255. Any other tipoOp leaves each code unchanged apart from the range adjustment. On any
    ''' exception it reports the error and returns the literal "ERR", which callers cannot tell
    ''' apart from a real three-character result.
    ''' </summary>
    Public Function Encrypt(ByVal origine As String, ByVal tipoOp As String) As String
        Try
            Dim codAtt As Integer
            Dim codifica() As Integer
            Dim i As Integer
            Const chiave As String = "astolfosullaluna"
            Dim stringaCod As String = ""
            Dim passLen As Integer = chiave.Length
            Dim asciix As Integer

            ' codifica holds one character code per key position, index 0 to passLen - 1, so the
            ' key character at string position i is stored at index i - 1.
            ReDim codifica(0 To passLen - 1)
            For i = 1 To passLen
                codifica(i - 1) = Asc(Mid(chiave, i, 1))
            Next i
            For i = 1 To Len(origine)
                ' The index comes from the 1-based loop counter, so the first character of origine
                ' uses key index 1, the second uses index 2, and the character at position passLen
                ' wraps around to index 0.
                codAtt = i Mod passLen
                asciix = Asc(Mid(origine, i, 1))
                Select Case tipoOp
                    Case "+"
                        asciix = asciix + codifica(codAtt)
                    Case "-"
                        asciix = asciix - codifica(codAtt)
                End Select
                ' Brings the shifted code back into range. For example, with "+" a code of 200 and
                ' a key code of 115 give 315, and 315 Mod 255 = 60; running "-" on 60 gives -55,
                ' and 255 + (-55) brings it back to 200.
                If asciix < 0 Then
                    asciix = 255 + asciix
                ElseIf asciix > 255 Then
                    asciix = asciix Mod 255
                End If
                ' Chr and Asc both convert codes above 127 through the system ANSI code page, so a
                ' value encoded on one machine decodes the same way only under the same code page.
                stringaCod = stringaCod & Chr(asciix)
            Next i
            Encrypt = stringaCod

        Catch ex As Exception
            ExceptionMessage(ex)
            Encrypt = "ERR"
        End Try
    End Function

    ''' <summary>
    ''' Converts the TipoMsg value into a MsgBoxStyle, sounds the system beep, shows testo in a
    ''' modal MsgBox and returns the button the user pressed. Info, Critical and Exclamation boxes
    ''' only offer OK, so callers check the result only for the YesNo kinds.
    ''' </summary>
    Public Function Messaggio(ByVal tipo As TipoMsg, ByVal testo As String) As MsgBoxResult
        Dim objTipo As MsgBoxStyle

        Select Case tipo
            Case tipo.Critical
                objTipo = MsgBoxStyle.Critical
            Case tipo.Exclamation
                objTipo = MsgBoxStyle.Exclamation
            Case tipo.Info
                objTipo = MsgBoxStyle.Information
            Case tipo.YesNo
                objTipo = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
            Case tipo.YesNoCancel
                objTipo = MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question
            Case Else
                objTipo = MsgBoxStyle.OkOnly
        End Select
        ' The beep plays before the box opens, because MsgBox blocks until the user closes the
        ' dialog.
        Beep()

        Messaggio = MsgBox(testo, objTipo)
    End Function

    ''' <summary>
    ''' Shows testo as an information box only when tipo is empty, which is its default. Any other
    ''' tipo value matches no Case, so nothing is shown.
    ''' </summary>
    Public Sub Legenda(ByVal testo As String, Optional ByVal tipo As String = "")
        Try
            Select Case tipo
                Case ""
                    Call Messaggio(TipoMsg.Info, testo)
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the user's Documents folder path, or "" when that folder does not exist or the
    ''' lookup throws. No message is shown here, so callers must treat "" as "not available".
    ''' </summary>
    Public Function CartellaDocumenti() As String
        Dim myDocPath As String

        Try
            myDocPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If My.Computer.FileSystem.DirectoryExists(myDocPath) Then
                Return myDocPath
            Else
                Return ""
            End If
        Catch e As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Trims the outer whitespace and doubles every single quote so the text can sit inside a
    ''' quoted SQL string literal. For example, " l'auto " becomes "l''auto". A Nothing input makes
    ''' Trim throw, which reports the error and returns "".
    ''' </summary>
    Public Function TogliApici(ByVal stringaOrig As String) As String
        Dim stringaPulita As String
        Try
            stringaPulita = stringaOrig.Trim
            stringaPulita = stringaPulita.Replace("'", "''")
            TogliApici = stringaPulita
        Catch ex As Exception
            ExceptionMessage(ex)
            TogliApici = ""
        End Try
    End Function


    ''' <summary>
    ''' Cuts one display line from the front of riga and returns it in subRiga. The rest of the text
    ''' is written back into riga, so a caller can call again until riga comes back as "". Line
    ''' width is the weighted count from contaCharMm, where upper-case letters count 2, compared
    ''' with lunghezza. The line also ends early at a carriage return. If riga is "" on entry, both
    ''' outputs are "". If an exception occurs, subRiga becomes "" and riga is left unchanged.
    ''' </summary>
    Public Sub DividiRighe(ByRef riga As String, ByRef subRiga As String, ByVal lunghezza As Integer)
        Dim rigaPulita As String = ""
        Dim ch As String
        Dim codCh As Integer
        Dim accum As String = ""
        Dim idx As Integer
        Dim continua As Boolean = True
        Try
            If riga = "" Then
                subRiga = ""
                Exit Sub
            End If

            'Elimina i caratteri di controllo e quelli estesi
            For idx = 0 To riga.Length - 1
                ch = riga.Substring(idx, 1)
                codCh = Asc(ch)
                ' ch is a single character, so only the vbCr test can ever match here. A CR is
                ' kept as it is so that the loop below can end a line at it.
                If ch = vbCr Or ch = vbCrLf Or ch = vbNewLine Then
                ElseIf codCh < 32 Then
                    ch = " "
                ElseIf codCh > 126 And codCh < 224 Then
                    ch = " "
                End If
                accum = accum & ch
            Next
            ' Trim also drops carriage returns at either end, so the text left over from the last
            ' line never starts with a CR. If nothing is left, the loop is skipped and subRiga
            ' comes back as "".
            accum = accum.Trim
            If accum = "" Then continua = False
            ' Moves one character at a time from accum into rigaPulita. It stops at a CR, which is
            ' consumed and not copied, or when the weighted width reaches lunghezza, or when accum
            ' runs out.
            Do While continua
                If accum.Substring(0, 1) = vbCr Or accum.Substring(0, 1) = vbCrLf Or accum.Substring(0, 1) = vbNewLine Then
                    'Riga completa
                    accum = accum.Substring(1)
                    continua = False
                Else
                    rigaPulita = rigaPulita & accum.Substring(0, 1)
                    If accum <> "" Then accum = accum.Substring(1)
                    ' The width is weighted, not a plain count. With lunghezza 6, "ABCDE" stops
                    ' after "ABC" because 2 + 2 + 2 = 6.
                    If contaCharMm(rigaPulita) >= lunghezza Then continua = False
                    If accum = "" Then continua = False
                End If
            Loop
            ' If the cut falls right before a space, that single space is dropped so the next line
            ' does not start with it.
            If Left(accum, 1) = " " Then
                accum = accum.Substring(1)
            ElseIf contaCharMm(rigaPulita) >= lunghezza Then
                'Trova il primo spazio prima dell'ultima parola della riga precedente
                For idx = 1 To rigaPulita.Length
                    If Mid(rigaPulita, rigaPulita.Length + 1 - idx, 1) = " " Then
                        accum = Right(rigaPulita, idx - 1) & accum
                        rigaPulita = Left(rigaPulita, rigaPulita.Length - idx)
                        Exit For
                    ElseIf Mid(rigaPulita, rigaPulita.Length + 1 - idx, 1) = "." Or Mid(rigaPulita, rigaPulita.Length + 1 - idx, 1) = "," Then
                        accum = Right(rigaPulita, idx - 1) & accum
                        rigaPulita = Left(rigaPulita, rigaPulita.Length + 1 - idx)
                        Exit For
                    End If
                Next
            End If
            'accum viene usato come buffer ma anche come output
            riga = accum
            subRiga = rigaPulita
        Catch ex As Exception
            ExceptionMessage(ex)
            subRiga = ""
        End Try
    End Sub

    ''' <summary>
    ''' Filters a KeyPress character for numeric fields. The return value is the accepted character,
    ''' or a one-character string holding vbNullChar when the key is rejected. It does not change e
    ''' itself; the caller has to apply the result.
    ''' </summary>
    Friend Function forzaInputNumerico(ByVal e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal accettaDecimali As Boolean = False) As String
        Dim codKey As Short

        Try
            codKey = Asc(e.KeyChar)
            ' Digits (codes 48..57), backspace (8) and code 24 are accepted. A comma (44) is
            ' accepted only when accettaDecimali is True. Every other code below 48, and every
            ' code above 57, is rejected.
            If (codKey < 48 And codKey <> 24 And codKey <> 8) Then
                'Verifica se è ammessa la virgola e nel caso è ammessa
                If Not (accettaDecimali And e.KeyChar = ",") Then
                    Return "" & vbNullChar
                End If
            ElseIf (codKey > 57) Then
                Return "" & vbNullChar
            End If

            Return Chr(codKey)
        Catch ex As Exception
            ExceptionMessage(ex)
            Return "" & vbNullChar
        End Try
    End Function

    ''' <summary>
    ''' Splits testo at LF characters into a list, one entry per line, in order. An empty testo
    ''' gives an empty list. If there is no LF, the whole text becomes a single entry.
    ''' </summary>
    Friend Function EstraiRigheTesto(ByVal testo As String) As List(Of String)
        Dim elenco As New List(Of String)
        Dim i As Integer
        Dim stringa As String

        Try
            elenco.Clear()
            Do While testo <> ""
                i = 0
                stringa = ""
                i = testo.IndexOf(vbLf)
                If i > 0 Then
                    ' The character just before each LF is dropped, which removes the CR of a CRLF
                    ' pair. For example, "ab" & vbCrLf & "cd" has its LF at 3, so the first entry
                    ' is Substring(0, 2) = "ab" and the loop continues with "cd".
                    stringa = testo.Substring(0, i - 1)
                    testo = testo.Substring(i + 1)
                Else
                    ' With no LF, i is -1, so Substring(0) takes all of the remaining text and the
                    ' loop ends.
                    stringa = testo.Substring(i + 1)
                    testo = ""
                End If
                elenco.Add(stringa)
            Loop
            Return elenco
        Catch ex As Exception
            ExceptionMessage(ex)
            elenco.Clear()
            Return elenco
        End Try

    End Function

    ''' <summary>
    ''' Returns at most lunghezzaMax leading characters of testo. For example, "abcdef" with 4 gives
    ''' "abcd" and with 10 gives "abcdef". A limit of zero or less returns "". A Nothing testo with
    ''' a positive limit reports the error and returns "".
    ''' </summary>
    Friend Function LeftTesto(ByVal testo As String, ByVal lunghezzaMax As Integer) As String
        Dim stringa As String = ""

        Try
            If lunghezzaMax > 0 Then
                stringa = testo.Substring(0, Math.Min(lunghezzaMax, testo.Length))
            End If
            Return stringa
        Catch ex As Exception
            ExceptionMessage(ex)
            Return stringa
        End Try
    End Function

    ''' <summary>
    ''' Gives the weighted width that DividiRighe uses. Each character that ToLower leaves unchanged
    ''' (lower-case letters, digits, spaces, punctuation) counts 1, and any other character, in
    ''' practice an upper-case letter, counts 2. For example, "Ab1" counts 2 + 1 + 1 = 4.
    ''' </summary>
    Private Function contaCharMm(ByVal testo As String) As Integer
        Dim lungh As Integer = 0
        Try
            For i As Integer = 0 To testo.Length - 1
                If testo.Substring(i, 1) = testo.Substring(i, 1).ToLower Then
                    lungh = lungh + 1
                Else
                    lungh = lungh + 2
                End If
            Next
            Return lungh
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Trims leading and trailing whitespace from every TextBox on the panel, going into GroupBoxes
    ''' and into every page of each TabControl through the other overloads. Other control types are
    ''' skipped.
    ''' </summary>
    Public Sub eliminaSpazi(ByVal contenitore As Panel)
        Dim obj As Object
        Dim boxTesto As TextBox
        Dim boxGruppo As GroupBox
        Dim tabPrin As TabControl
        Dim tabSec As TabPage

        Try
            For Each obj In contenitore.Controls
                ' A MaskedTextBox does not derive from TextBox, so masked fields are never
                ' trimmed. A nested Panel is also not entered.
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    boxTesto.Text = boxTesto.Text.Trim
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    eliminaSpazi(boxGruppo)
                ElseIf TypeOf obj Is TabControl Then
                    tabPrin = New TabControl
                    tabPrin = obj
                    For Each tabSec In tabPrin.TabPages
                        eliminaSpazi(tabSec)
                    Next
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Trims TextBoxes on the page and goes into its GroupBoxes. Tab controls and panels nested in
    ''' the page are not visited.
    ''' </summary>
    Public Sub eliminaSpazi(ByVal contenitore As TabPage)
        Dim obj As Object
        Dim boxTesto As TextBox
        Dim boxGruppo As GroupBox

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    boxTesto.Text = boxTesto.Text.Trim
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    eliminaSpazi(boxGruppo)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Trims TextBoxes in the group and calls itself for nested GroupBoxes, to any depth.
    ''' </summary>
    Public Sub eliminaSpazi(ByVal contenitore As GroupBox)
        Dim obj As Object
        Dim boxTesto As TextBox
        Dim boxGruppo As GroupBox

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    boxTesto.Text = boxTesto.Text.Trim
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    eliminaSpazi(boxGruppo)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cuts the text of each TextBox down to its MaxLength, walking GroupBoxes and TabControl pages
    ''' in the same way as eliminaSpazi. MaxLength only limits typed input, so text set from code
    ''' can be longer; this brings such values back within the limit before they are used.
    ''' </summary>
    Public Sub troncaTesti(ByVal contenitore As Panel)
        Dim obj As Object
        Dim boxTesto As TextBox
        Dim boxGruppo As GroupBox
        Dim tabPrin As TabControl
        Dim tabSec As TabPage

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    ' The MaxLength > 0 test means a box with no positive limit is never cut. For
                    ' example, a 12-character text with MaxLength 10 keeps its first 10
                    ' characters.
                    If boxTesto.MaxLength > 0 And boxTesto.TextLength > boxTesto.MaxLength Then
                        boxTesto.Text = boxTesto.Text.Substring(0, boxTesto.MaxLength)
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    troncaTesti(boxGruppo)
                ElseIf TypeOf obj Is TabControl Then
                    tabPrin = New TabControl
                    tabPrin = obj
                    For Each tabSec In tabPrin.TabPages
                        troncaTesti(tabSec)
                    Next
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same truncation for a TabPage, going into GroupBoxes only.
    ''' </summary>
    Public Sub troncaTesti(ByVal contenitore As TabPage)
        Dim obj As Object
        Dim boxTesto As TextBox
        Dim boxGruppo As GroupBox

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    If boxTesto.MaxLength > 0 And boxTesto.TextLength > boxTesto.MaxLength Then
                        boxTesto.Text = boxTesto.Text.Substring(0, boxTesto.MaxLength)
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    troncaTesti(boxGruppo)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same truncation for a GroupBox, recursing into nested GroupBoxes.
    ''' </summary>
    Public Sub troncaTesti(ByVal contenitore As GroupBox)
        Dim obj As Object
        Dim boxTesto As TextBox
        Dim boxGruppo As GroupBox

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    If boxTesto.MaxLength > 0 And boxTesto.TextLength > boxTesto.MaxLength Then
                        boxTesto.Text = boxTesto.Text.Substring(0, boxTesto.MaxLength)
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    troncaTesti(boxGruppo)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches a panel's input controls between editable and locked, then restyles fonts and
    ''' colours for the current theme. Child GroupBoxes and TabControl pages are walked through the
    ''' other overloads. When soloColori is True, the editable or enabled state is left alone and
    ''' only the styling is reapplied, which lets a caller refresh the look without changing the
    ''' lock state.
    ''' </summary>
    Public Sub abilitaOggetti(ByVal contenitore As Panel, ByVal abilitazione As Boolean, Optional ByVal soloColori As Boolean = False)
        Dim obj As New Object
        Dim boxTesto As New TextBox
        Dim boxMaskTexto As New MaskedTextBox
        Dim boxRadio As New RadioButton
        Dim boxCheck As New CheckBox
        Dim boxCombo As New ComboBox
        Dim boxChkLst As New CheckedListBox
        Dim btnComando As New Button
        Dim boxData As New DateTimePicker
        Dim boxGruppo As New GroupBox
        Dim tabPrin As New TabControl
        Dim tabSec As New TabPage
        Dim boxLabel As New Label
        Dim tabGrid As New DataGridView
        Dim colore As Color

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    ' Text and masked boxes are made ReadOnly rather than disabled, so their
                    ' contents stay readable and selectable. The other controls use Enabled
                    ' instead.
                    If Not soloColori Then boxTesto.ReadOnly = Not abilitazione
                    ' Under the "CL" theme, the background shows the state: the system Window
                    ' colour when editable, yellow when read-only. Under any other theme,
                    ' BackColor is not touched.
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        If Not boxTesto.ReadOnly Then
                            boxTesto.BackColor = Drawing.Color.FromName("Window")
                        Else
                            boxTesto.BackColor = Drawing.Color.Yellow
                        End If
                    End If
                    ' New Font(font, style) replaces the whole style, so any bold or italic on a
                    ' text box is removed here.
                    boxTesto.Font = New Font(boxTesto.Font, FontStyle.Regular)
                ElseIf TypeOf obj Is MaskedTextBox Then
                    boxMaskTexto = New MaskedTextBox
                    boxMaskTexto = obj
                    If Not soloColori Then boxMaskTexto.ReadOnly = Not abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        If Not boxMaskTexto.ReadOnly Then
                            boxMaskTexto.BackColor = Drawing.Color.FromName("Window")
                        Else
                            boxMaskTexto.BackColor = Drawing.Color.Yellow
                        End If
                    End If
                    boxMaskTexto.Font = New Font(boxMaskTexto.Font, FontStyle.Regular)
                ElseIf TypeOf obj Is RadioButton Then
                    boxRadio = New RadioButton
                    boxRadio = obj
                    If Not soloColori Then boxRadio.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxRadio.Font = New Font(boxRadio.Font, FontStyle.Bold)
                    Else
                        boxRadio.Font = New Font(boxRadio.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is CheckBox Then
                    boxCheck = New CheckBox
                    boxCheck = obj
                    If Not soloColori Then boxCheck.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxCheck.Font = New Font(boxCheck.Font, FontStyle.Bold)
                    Else
                        boxCheck.Font = New Font(boxCheck.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is ComboBox Then
                    boxCombo = New ComboBox
                    boxCombo = obj
                    If Not soloColori Then boxCombo.Enabled = abilitazione
                    ' For combo boxes, checked lists and date pickers, the "CL" theme makes the
                    ' font bold only when the control ends up disabled. An enabled one gets a
                    ' regular font.
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxCombo.Enabled Then
                        boxCombo.Font = New Font(boxCombo.Font, FontStyle.Bold)
                    Else
                        boxCombo.Font = New Font(boxCombo.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is CheckedListBox Then
                    boxChkLst = New CheckedListBox
                    boxChkLst = obj
                    If Not soloColori Then boxChkLst.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxChkLst.Enabled Then
                        boxChkLst.Font = New Font(boxChkLst.Font, FontStyle.Bold)
                    Else
                        boxChkLst.Font = New Font(boxChkLst.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is Button Then
                    btnComando = New Button
                    btnComando = obj
                    If Not soloColori Then btnComando.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        btnComando.Font = New Font(btnComando.Font, FontStyle.Bold)
                    Else
                        btnComando.Font = New Font(btnComando.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is DateTimePicker Then
                    boxData = New DateTimePicker
                    boxData = obj
                    If Not soloColori Then boxData.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxData.Enabled Then
                        boxData.Font = New Font(boxData.Font, FontStyle.Bold)
                    Else
                        boxData.Font = New Font(boxData.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    ' The nested group is processed before its own caption font is set. The
                    ' caption is bold under "CL" whatever its state.
                    abilitaOggetti(boxGruppo, abilitazione, soloColori)
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxGruppo.Font = New Font(boxGruppo.Font, FontStyle.Bold)
                    Else
                        boxGruppo.Font = New Font(boxGruppo.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is TabControl Then
                    tabPrin = New TabControl
                    tabPrin = obj
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        tabPrin.Font = New Font(tabPrin.Font, FontStyle.Bold)
                    Else
                        tabPrin.Font = New Font(tabPrin.Font, FontStyle.Regular)
                    End If
                    ' Each page goes through the TabPage overload, which uses the same rules for
                    ' everything except TabControls.
                    For Each tabSec In tabPrin.TabPages
                        abilitaOggetti(tabSec, abilitazione, soloColori)
                    Next
                ElseIf TypeOf obj Is Label Then
                    boxLabel = New Label
                    boxLabel = obj
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxLabel.Font = New Font(boxLabel.Font, FontStyle.Bold)
                    Else
                        ' Outside "CL", an underlined label keeps only the underline, and other
                        ' labels become regular. For example, a bold underlined label comes out
                        ' underlined but not bold.
                        If boxLabel.Font.Underline Then
                            boxLabel.Font = New Font(boxLabel.Font, FontStyle.Underline)
                        Else
                            boxLabel.Font = New Font(boxLabel.Font, FontStyle.Regular)
                        End If
                    End If
                ElseIf TypeOf obj Is DataGridView Then
                    ' Grids only get a regular font; their enabled or read-only state is never
                    ' changed by this routine.
                    tabGrid = New DataGridView
                    tabGrid = obj
                    tabGrid.Font = New Font(tabGrid.Font, FontStyle.Regular)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TabPage version of the same switch and restyle. It goes into GroupBoxes but not into
    ''' TabControls.
    ''' </summary>
    Public Sub abilitaOggetti(ByVal contenitore As TabPage, ByVal abilitazione As Boolean, Optional ByVal soloColori As Boolean = False)
        Dim obj As New Object
        Dim boxTesto As New TextBox
        Dim boxMaskTexto As New MaskedTextBox
        Dim boxRadio As New RadioButton
        Dim boxCheck As New CheckBox
        Dim boxCombo As New ComboBox
        Dim boxChkLst As New CheckedListBox
        Dim btnComando As New Button
        Dim boxData As New DateTimePicker
        Dim boxGruppo As New GroupBox
        Dim boxLabel As New Label
        Dim tabGrid As New DataGridView
        Dim colore As Color

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    If Not soloColori Then boxTesto.ReadOnly = Not abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        If Not boxTesto.ReadOnly Then
                            boxTesto.BackColor = Drawing.Color.FromName("Window")
                        Else
                            boxTesto.BackColor = Drawing.Color.Yellow
                        End If
                    End If
                    boxTesto.Font = New Font(boxTesto.Font, FontStyle.Regular)
                ElseIf TypeOf obj Is MaskedTextBox Then
                    boxMaskTexto = New MaskedTextBox
                    boxMaskTexto = obj
                    If Not soloColori Then boxMaskTexto.ReadOnly = Not abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        If Not boxMaskTexto.ReadOnly Then
                            boxMaskTexto.BackColor = Drawing.Color.FromName("Window")
                        Else
                            boxMaskTexto.BackColor = Drawing.Color.Yellow
                        End If
                    End If
                    boxMaskTexto.Font = New Font(boxMaskTexto.Font, FontStyle.Regular)
                ElseIf TypeOf obj Is RadioButton Then
                    boxRadio = New RadioButton
                    boxRadio = obj
                    If Not soloColori Then boxRadio.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxRadio.Font = New Font(boxRadio.Font, FontStyle.Bold)
                    Else
                        boxRadio.Font = New Font(boxRadio.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is CheckBox Then
                    boxCheck = New CheckBox
                    boxCheck = obj
                    If Not soloColori Then boxCheck.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxCheck.Font = New Font(boxCheck.Font, FontStyle.Bold)
                    Else
                        boxCheck.Font = New Font(boxCheck.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is ComboBox Then
                    boxCombo = New ComboBox
                    boxCombo = obj
                    If Not soloColori Then boxCombo.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxCombo.Enabled Then
                        boxCombo.Font = New Font(boxCombo.Font, FontStyle.Bold)
                    Else
                        boxCombo.Font = New Font(boxCombo.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is CheckedListBox Then
                    boxChkLst = New CheckedListBox
                    boxChkLst = obj
                    If Not soloColori Then boxChkLst.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxChkLst.Enabled Then
                        boxChkLst.Font = New Font(boxChkLst.Font, FontStyle.Bold)
                    Else
                        boxChkLst.Font = New Font(boxChkLst.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is Button Then
                    btnComando = New Button
                    btnComando = obj
                    If Not soloColori Then btnComando.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        btnComando.Font = New Font(btnComando.Font, FontStyle.Bold)
                    Else
                        btnComando.Font = New Font(btnComando.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is DateTimePicker Then
                    boxData = New DateTimePicker
                    boxData = obj
                    If Not soloColori Then boxData.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxData.Enabled Then
                        boxData.Font = New Font(boxData.Font, FontStyle.Bold)
                    Else
                        boxData.Font = New Font(boxData.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    abilitaOggetti(boxGruppo, abilitazione, soloColori)
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxGruppo.Font = New Font(boxGruppo.Font, FontStyle.Bold)
                    Else
                        boxGruppo.Font = New Font(boxGruppo.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is Label Then
                    boxLabel = New Label
                    boxLabel = obj
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxLabel.Font = New Font(boxLabel.Font, FontStyle.Bold)
                    Else
                        If boxLabel.Font.Underline Then
                            boxLabel.Font = New Font(boxLabel.Font, FontStyle.Underline)
                        Else
                            boxLabel.Font = New Font(boxLabel.Font, FontStyle.Regular)
                        End If
                    End If
                ElseIf TypeOf obj Is DataGridView Then
                    tabGrid = New DataGridView
                    tabGrid = obj
                    tabGrid.Font = New Font(tabGrid.Font, FontStyle.Regular)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' GroupBox version, recursing into nested GroupBoxes with the same abilitazione and soloColori
    ''' values.
    ''' </summary>
    Public Sub abilitaOggetti(ByVal contenitore As GroupBox, ByVal abilitazione As Boolean, Optional ByVal soloColori As Boolean = False)
        Dim obj As New Object
        Dim boxTesto As New TextBox
        Dim boxMaskTexto As New MaskedTextBox
        Dim boxRadio As New RadioButton
        Dim boxCheck As New CheckBox
        Dim boxCombo As New ComboBox
        Dim boxChkLst As New CheckedListBox
        Dim btnComando As New Button
        Dim boxData As New DateTimePicker
        Dim boxGruppo As New GroupBox
        Dim boxLabel As New Label
        Dim tabGrid As New DataGridView
        Dim colore As Color

        Try
            For Each obj In contenitore.Controls
                If TypeOf obj Is TextBox Then
                    boxTesto = New TextBox
                    boxTesto = obj
                    If Not soloColori Then boxTesto.ReadOnly = Not abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        If Not boxTesto.ReadOnly Then
                            boxTesto.BackColor = Drawing.Color.FromName("Window")
                        Else
                            boxTesto.BackColor = Drawing.Color.Yellow
                        End If
                    End If
                    boxTesto.Font = New Font(boxTesto.Font, FontStyle.Regular)
                ElseIf TypeOf obj Is MaskedTextBox Then
                    boxMaskTexto = New MaskedTextBox
                    boxMaskTexto = obj
                    If Not soloColori Then boxMaskTexto.ReadOnly = Not abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        If Not boxMaskTexto.ReadOnly Then
                            boxMaskTexto.BackColor = Drawing.Color.FromName("Window")
                        Else
                            boxMaskTexto.BackColor = Drawing.Color.Yellow
                        End If
                    End If
                    boxMaskTexto.Font = New Font(boxMaskTexto.Font, FontStyle.Regular)
                ElseIf TypeOf obj Is RadioButton Then
                    boxRadio = New RadioButton
                    boxRadio = obj
                    If Not soloColori Then boxRadio.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxRadio.Font = New Font(boxRadio.Font, FontStyle.Bold)
                    Else
                        boxRadio.Font = New Font(boxRadio.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is CheckBox Then
                    boxCheck = New CheckBox
                    boxCheck = obj
                    If Not soloColori Then boxCheck.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxCheck.Font = New Font(boxCheck.Font, FontStyle.Bold)
                    Else
                        boxCheck.Font = New Font(boxCheck.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is ComboBox Then
                    boxCombo = New ComboBox
                    boxCombo = obj
                    If Not soloColori Then boxCombo.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxCombo.Enabled Then
                        boxCombo.Font = New Font(boxCombo.Font, FontStyle.Bold)
                    Else
                        boxCombo.Font = New Font(boxCombo.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is CheckedListBox Then
                    boxChkLst = New CheckedListBox
                    boxChkLst = obj
                    If Not soloColori Then boxChkLst.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxChkLst.Enabled Then
                        boxChkLst.Font = New Font(boxChkLst.Font, FontStyle.Bold)
                    Else
                        boxChkLst.Font = New Font(boxChkLst.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is Button Then
                    btnComando = New Button
                    btnComando = obj
                    If Not soloColori Then btnComando.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        btnComando.Font = New Font(btnComando.Font, FontStyle.Bold)
                    Else
                        btnComando.Font = New Font(btnComando.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is DateTimePicker Then
                    boxData = New DateTimePicker
                    boxData = obj
                    If Not soloColori Then boxData.Enabled = abilitazione
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" And Not boxData.Enabled Then
                        boxData.Font = New Font(boxData.Font, FontStyle.Bold)
                    Else
                        boxData.Font = New Font(boxData.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    boxGruppo = New GroupBox
                    boxGruppo = obj
                    abilitaOggetti(boxGruppo, abilitazione, soloColori)
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxGruppo.Font = New Font(boxGruppo.Font, FontStyle.Bold)
                    Else
                        boxGruppo.Font = New Font(boxGruppo.Font, FontStyle.Regular)
                    End If
                ElseIf TypeOf obj Is Label Then
                    boxLabel = New Label
                    boxLabel = obj
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxLabel.Font = New Font(boxLabel.Font, FontStyle.Bold)
                    Else
                        If boxLabel.Font.Underline Then
                            boxLabel.Font = New Font(boxLabel.Font, FontStyle.Underline)
                        Else
                            boxLabel.Font = New Font(boxLabel.Font, FontStyle.Regular)
                        End If
                    End If
                ElseIf TypeOf obj Is DataGridView Then
                    tabGrid = New DataGridView
                    tabGrid = obj
                    tabGrid.Font = New Font(tabGrid.Font, FontStyle.Regular)
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the background colour of each MenuStrip that is a direct child of the form: the system
    ''' Control colour under the "CL" theme, light blue otherwise. Other controls and nested menus
    ''' are not touched.
    ''' </summary>
    Public Sub ColoraForm(ByVal actForm As Form)
        Dim obj As New Object
        Dim boxMenu As New MenuStrip
        Dim colore As Color

        Try
            For Each obj In actForm.Controls
                If TypeOf obj Is MenuStrip Then
                    boxMenu = New MenuStrip
                    boxMenu = obj
                    If systemDB(DbSistema.ParamType.LocTemaVisuale) = "CL" Then
                        boxMenu.BackColor = Drawing.Color.FromName("Control")
                    Else
                        boxMenu.BackColor = Drawing.Color.FromName("LightBlue")
                    End If
                End If
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Central error report used by the catch blocks in this module. It writes the exception to the
    ''' application log, replaces the clipboard contents with ex.ToString(), and shows a critical
    ''' message box that says the text was copied. Clipboard access needs an STA thread, so this
    ''' must run on the UI thread; an exception thrown inside this routine is not caught here and
    ''' goes up to the calling catch block.
    ''' </summary>
    Public Sub ExceptionMessage(ByVal ex As Exception)
        Dim messaggio As String

        My.Application.Log.WriteException(ex)
        messaggio = ex.ToString

        Clipboard.Clear()
        Clipboard.SetText(messaggio)

        ' The visible text adds a heading and a note that the details were copied, around the same
        ' ex.ToString() text that was put on the clipboard.
        messaggio = "ERRORE:" & vbCrLf & messaggio & vbCrLf & vbCrLf
        messaggio = messaggio & vbCrLf & "Il testo del messaggio di errore è stato copiato negli Appunti"
        Call FunzioniGen.Messaggio(TipoMsg.Critical, messaggio)
    End Sub

    ''' <summary>
    ''' Returns, in ascending order, the codes from 1 up to the largest code in elencoCodici that
    ''' are not in the list. For example, {5, 2, 3} gives {1, 4}. An empty list, or one whose
    ''' largest value is 0 or less, gives an empty result, and duplicates make no difference.
    ''' </summary>
    Public Function InvertiElenco(ByVal elencoCodici As List(Of Integer)) As List(Of Integer)
        Dim elencoInvertito As New List(Of Integer)
        Dim codMax As Integer = 0
        Dim i As Integer

        Try
            elencoInvertito.Clear()
            ' Sort works in place, so the caller's list comes back sorted. The sort is needed so
            ' that the last item is the maximum.
            elencoCodici.Sort()
            If elencoCodici.Count > 0 Then codMax = elencoCodici.Item(elencoCodici.Count - 1)
            ' Contains scans the whole list on each pass, so the cost grows with the largest code
            ' times the list length.
            For i = 1 To codMax
                If Not elencoCodici.Contains(i) Then
                    elencoInvertito.Add(i)
                End If
            Next
            Return elencoInvertito
        Catch ex As Exception
            ExceptionMessage(ex)
            elencoInvertito.Clear()
            Return elencoInvertito
        End Try

    End Function

    ' Provides the ability to get the serialnumber of a computer's hard disk
    Public Function SerialNumberHD(ByVal disco As String) As String
        ' Looks up a ready drive whose root name, such as "C:\", or whose volume label matches
        ' disco exactly. It returns that volume's serial number in hexadecimal, or "" when no
        ' drive matches or an error occurs.
        Dim objDrive As Object
        Dim objComputer As Object
        Dim volserno As String = ""
        Dim bFound As Boolean = False

        Try
            Dim Suc As IO.DriveInfo
            ' Suc is declared outside the loop so that after Exit For it still holds the matched
            ' drive, which is used below. Drives that are not ready are skipped, so their volume
            ' label is never read.
            For Each Suc In My.Computer.FileSystem.Drives
                If Suc.Name = disco And Suc.IsReady Then
                    bFound = True
                    Exit For
                ElseIf Suc.IsReady AndAlso Suc.VolumeLabel = disco Then
                    bFound = True
                    Exit For
                End If
            Next

            If Not bFound Then
                SerialNumberHD = ""
                Exit Function
            End If

            ' Late-bound COM call to the Windows Scripting FileSystemObject. The drive letter is
            ' taken from Suc.Name with GetDriveName, even when the match was made on the volume
            ' label.
            objComputer = CreateObject("Scripting.FileSystemObject")

            objDrive = objComputer.GetDrive(objComputer.GetDriveName(Suc.Name))
            ' SerialNumber is numeric and Hex formats it in upper case with no leading zeros. For
            ' example, 305419896 gives "12345678".
            volserno = Hex(objDrive.SerialNumber)
            SerialNumberHD = volserno
        Catch ex As Exception
            ExceptionMessage(ex)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Shows a fixed information box and does nothing else.
    ''' </summary>
    Public Sub FunzionalitaDaRealizzare()
        Call Messaggio(TipoMsg.Info, "Funzionalità non ancora implementata")
    End Sub

End Module
