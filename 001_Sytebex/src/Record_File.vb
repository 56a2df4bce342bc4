' Holds one row of strings keyed by codice, tipo and riga. Reset fills the row with blank or
' "@@@@@" values, and DatiValidi rejects rows whose key strings are still unset.
Imports GestioneDB
Public Structure Record_File
    Dim codice As String
    Dim tipo As String
    Dim riga As Integer
    Dim valore As String
    Dim rif1 As String
    Dim rif2 As String

    Sub Reset(ByVal flagDefault As Boolean)
        Dim defStringa As String = ""

        If flagDefault = True Then defStringa = "@@@@@"

        Me.codice = defStringa
        Me.tipo = defStringa
        Me.riga = 0
        Me.valore = defStringa
        ' rif1 and rif2 get "*" in both modes, so after Reset(True) only codice and tipo make
        ' DatiValidi fail; riga and valore take no part in the check.
        Me.rif1 = "*"
        Me.rif2 = "*"
    End Sub

    Function DatiValidi(Optional ByVal flagErrorMsg As Boolean = False) As Boolean
        If Me.codice = "" Or Me.codice = "@@@@@" Then Return False
        If Me.tipo = "" Or Me.tipo = "@@@@@" Then Return False
        If Me.rif1 = "" Or Me.rif1 = "@@@@@" Then Return False
        If Me.rif2 = "" Or Me.rif2 = "@@@@@" Then Return False

        Return True
    End Function
End Structure
