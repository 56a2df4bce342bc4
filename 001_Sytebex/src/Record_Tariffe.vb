' Holds a Single tariffa together with anno, codDitta, prestazione and tipo. Reset blanks the row,
' and DatiValidi checks the year range and the required strings.
Imports GestioneDB
Public Structure Record_Tariffe
    Dim codice As Integer
    Dim anno As Integer
    Dim codDitta As Integer
    Dim prestazione As String
    Dim tipo As String
    Dim tariffa As Single

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""

        If flagDefault = True Then defStringa = "@@@@@"

        Me.codice = 0
        Me.anno = 0
        Me.codDitta = 0
        Me.prestazione = defStringa
        Me.tipo = defStringa
        Me.tariffa = 0.0
    End Sub

    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean
        ' An anno of 0 skips the range test. Otherwise it must lie between 1980 and five years
        ' after the current year, so 1979 fails and a year five years ahead passes.
        If Me.anno > 0 Then
            If Me.anno < 1980 Or Me.anno > Year(Now) + 5 Then
                If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Anno irregolare"))
                Return False
            End If
        End If

        If Me.prestazione = "" Or Me.prestazione = "@@@@@" Then Return False

        ' tipo is required only when prestazione is "E" or "VA"; a missing prestazione fails on
        ' its own without a message.
        If Me.prestazione = "E" Or Me.prestazione = "VA" Then
            If Me.tipo = "" Or Me.tipo = "@@@@@" Then
                If flagErrorMsg = True Then Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Tipo obbligatorio"))
                Return False
            End If
        End If

        Return True
    End Function
End Structure
