''' <summary>
''' Links a parent code to a child code with a period. Reset zeroes all three fields.
''' </summary>
Public Structure Record_PR_Link
    Public codicePadre As Integer
    Public codiceFiglio As Integer
    Public periodo As Short

    Public Sub Reset(ByVal flagDefault As Boolean)

        codicePadre = 0
        codiceFiglio = 0
        periodo = 0
    End Sub
End Structure
