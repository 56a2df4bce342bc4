''' <summary>
''' Holds a typed, coded entry with descriptions in five languages, indexed 0 to 4 as it, en, fr, es
''' and de. Reset(True) fills every slot with "@@@@@", which marks it as having no text.
''' DescrizioneLinguaCorrente converts the 1-based current-language index from systemDB to a 0-based
''' slot, so 2 reads slot 1 (en). If that slot is empty or "@@@@@", it returns the first filled slot
''' from 0 to 4. If none is filled, or an exception is reported, it returns "".
''' </summary>
Public Structure Record_PR_Lib
    Public tipo As String
    Public codice As Integer
    Public descrizione() As String
    ' 0 => it
    ' 1 => en
    ' 2 => fr
    ' 3 => es
    ' 4 => de


    Public Sub Reset(ByVal flagDefault As Boolean)
        Dim carattereDefault As String = ""
        If flagDefault Then
            carattereDefault = "@@@@@"
        End If
        tipo = ""
        codice = 0

        ReDim descrizione(4)
        For i As Integer = 0 To 4
            descrizione(i) = carattereDefault
        Next
    End Sub

    Public ReadOnly Property DescrizioneLinguaCorrente() As String
        Get
            Dim output As String = ""
            Dim linguaCorrente As Short
            Dim result As Boolean
            Try
                linguaCorrente = systemDB.LinguaCorrenteIndice  '  Sino a quando non sistemiamo il db non si sa mai che cosa c'è in questo campo
                result = descrizione(linguaCorrente - 1) <> "@@@@@" And descrizione(linguaCorrente - 1) <> ""
                If result Then
                    output = descrizione(linguaCorrente - 1)
                Else  ' tentativo in alternativa della prima lingua che trova
                    For i As Integer = 0 To 5 - 1
                        result = (descrizione(i) <> "@@@@@") And (descrizione(i) <> "")
                        If result Then
                            output = descrizione(i)
                            Exit For
                        End If
                    Next
                End If
                Return output
            Catch ex As Exception
                ExceptionMessage(ex)
                Return output
            End Try

        End Get
    End Property


End Structure
