''' <summary>
''' Plain value records pairing codes with descriptions and periods, plus one linking archive and
''' visit codes to free-text symptom notes.
''' </summary>
Public Structure Record_PR_Parenti
    Dim tipo As String
    Dim codice As Integer
    Dim descrizione As String
    Dim periodo As Short
End Structure
Public Structure Record_Protocollo
    Dim codice As Integer
    Dim descrizione As String
    Dim periodo As Short
End Structure
Friend Structure altriSintomi_OLD
    Dim codiceArchivio As Integer
    Dim codiceVisita As Integer
    Dim altriSintomi As String

End Structure
