' Holds one selection row: an integer codice, a TipoCriterioSel riga that Reset sets to
' TipoCriterioSel.errore, and a valore string; DatiValidi accepts every record.
Imports GestioneDB
Friend Structure Record_SelezioneCriteri
    ' Campi del record del database genericoAttributo
    Dim codice As Integer
    Dim riga As TipoCriterioSel
    Dim valore As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""

        If flagDefault = True Then defStringa = "@@@@@"

        Me.codice = 0
        Me.riga = TipoCriterioSel.errore
        Me.valore = defStringa
    End Sub

    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean
        Return True
    End Function
End Structure
