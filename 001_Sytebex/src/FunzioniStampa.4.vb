' Turns one exam record marked as altered into a single line of printable text. The text starts
' with the label looked up for the altered state. It gains a bracketed compatibility note when
' statoComp is "S", then grows with label-and-value entries whose campo indexes depend on
' codEsame. Values that are empty or equal to "@@@@@" are left out, some adjacent fields are
' merged with " - ", and entries are separated by "; ". Several exam codes group entries under
' uppercase section headers. Labels come from systemDB.get_VociLingua by numeric id, and any
' exception ends in ExceptionMessage and an empty result.
Option Strict Off
Option Explicit On

Partial Module FunzioniStampa

    ''' <summary>
    ''' Returns the altered-exam text for actEsame, built only by appending to retValue from left to
    ''' right. The output order therefore follows the order of the blocks below, not the order of
    ''' the campo indexes. The method assigns nothing to actEsame. Exam codes without a branch, and
    ''' codes 1 to 5 and 18 to 22 whose branches are empty, give just the starting label with the
    ''' optional compatibility note. If anything inside the Try throws, the caller gets an empty
    ''' string rather than a partial text.
    ''' </summary>
    Private Function getTestoAlterato(actEsame As Record_Lav_Visite_Esami) As String
        ' Accumulator for the whole result; every block appends to it, and its current ending
        ' decides whether a "; " separator goes in front of the next entry.
        Dim retValue As String
        ' Holds one field that is printed on its own under a single label, or a field about to be
        ' turned into the yes or no label.
        Dim valoreTxt As String
        ' Holds the text merged from two or more adjacent fields: it starts as the first field
        ' with the "@@@@@" marker turned into empty text, and grows with " - " joins.
        Dim valoreTxt1 As String
        ' Holds each further field being considered for merging into valoreTxt1; in some blocks it
        ' also carries a single field printed alone.
        Dim valoreTxt2 As String


        ' Everything starts empty. retValue is replaced by the label lookup right after, and
        ' valoreTxt1 and valoreTxt2 are overwritten by every block before they are tested.
        retValue = ""
        valoreTxt1 = ""
        valoreTxt2 = ""

        ' From here on retValue is normally non-empty because it begins with the altered label. As
        ' a result, the "retValue <> """ tests below add "; " even before the first entry of a
        ' case. For example, with altered label L, compatibility label C, statoComp "S" and a
        ' first entry X with value 1, the text becomes "L (C); X: 1". Everything up to the result
        ' assignment sits in this Try, so a failure anywhere discards the partially built text.
        Try
            'prendo il testo alterato
            retValue = systemDB.get_VociLingua(4377, "alterato")

            'verifico se è compatibile
            If actEsame.statoComp = "S" Then
                'aggiungo compatibile con ...
                retValue = retValue & " (" & systemDB.get_VociLingua(4572, "compatibile con i rischi professionali") & ")"
            End If

            'valori da prendere dal file XML
            'imposto i label dei controlli
            Select Case actEsame.codEsame
                ' Codes 1 to 5 have no statements in their branches, so their result is only the
                ' starting label with the optional compatibility note, whatever the campo values
                ' hold.
                Case 1 're stessa specifica dell'esame numero 2
                Case 2 're stessa specifica dell'esame numero 2
                Case 3 're stessa specifica dell'esame numero 2
                Case 4 're stessa specifica dell'esame numero 2
                Case 5 're stessa specifica dell'esame numero 2

                ' Respiratory layout: fields 0 and 1 are printed alone, then four pairs (2-3, 4-5,
                ' 6-7, 8-9) are each merged into one entry under a single label. An entry is
                ' printed only when its text is not empty, so a record with every field blank
                ' returns just the starting text.
                Case 6 'respiratorio
                    'ispezione (campo 0)
                    valoreTxt = actEsame.campo(0)
                    ' Both an empty string and the "@@@@@" marker count as no value, so the label
                    ' is written only when the field holds real text. The same double test guards
                    ' every optional field in this function.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            ' The separator is added only together with an entry, in front of it,
                            ' so a skipped field leaves no stray "; " behind.
                            retValue = retValue & "; "
                        End If

                        ' Entry format is the looked-up label, a colon and a space, then the field
                        ' text as stored; a campo(0) of "normale" ends the entry with ": normale".
                        retValue = retValue & systemDB.get_VociLingua(3202, "Ispezione") & ": " & valoreTxt
                    End If

                    'Espandibilità (campo 1)
                    valoreTxt = actEsame.campo(1)
                    ' Same single-field rule for campo(1); a blank or marked field leaves no
                    ' trace, not even its label.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3203, "Espandibilità") & ": " & valoreTxt
                    End If

                    'Palpazione
                    valoreTxt1 = actEsame.campo(2)
                    ' For a merged pair only the marker is cleared from the first field. An empty
                    ' first field already stays empty, which lets the join below decide whether "
                    ' - " is needed.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    ' The second field of the Palpazione pair counts only if it carries real text.
                    valoreTxt2 = actEsame.campo(3)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        ' The " - " joiner goes only between two real values. Traces:
                        ' campo(2)="A", campo(3)="B" gives "A - B"; campo(2)="@@@@@", campo(3)="B"
                        ' gives "B"; campo(2)="A", campo(3)="" gives "A"; both blank gives "" and
                        ' no entry.
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    ' The label is written once for the merged pair, and only when at least one of
                    ' the two fields had real text.
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3204, "Palpazione") & ": " & valoreTxt1
                    End If

                    'Percussione
                    valoreTxt1 = actEsame.campo(4)
                    ' Percussione repeats the pair pattern on fields 4 and 5: the marker is
                    ' cleared in the first field, and the second is joined with " - " when
                    ' present.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(5)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    ' An empty merge skips the Percussione entry entirely, label included.
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3205, "Percussione") & ": " & valoreTxt1
                    End If

                    'Ascoltazione
                    valoreTxt1 = actEsame.campo(6)
                    ' Ascoltazione merges fields 6 and 7 by the same rule.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(7)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    ' Written only if field 6 or 7 had text; otherwise nothing is added.
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3206, "Ascoltazione") & ": " & valoreTxt1
                    End If

                    'Rumori patologici
                    valoreTxt1 = actEsame.campo(8)
                    ' Rumori patologici merges fields 8 and 9; it is the last entry written for
                    ' code 6.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(9)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3207, "Rumori patologici") & ": " & valoreTxt1
                    End If


                ' Cardiovascular layout: fields 0 to 6 are each printed alone, in index order,
                ' with no merging. Field 6 uses the Note id 3216, which codes 8, 9, 10, 13, 14 and
                ' 16 also pass.
                Case 7 'cardiovascolare
                    'ispezione (campo 0)
                    valoreTxt = actEsame.campo(0)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        ' Each exam code passes its own id for words such as Ispezione (3202 for
                        ' code 6, 3341 here, 3355 for code 8), so each is looked up separately
                        ' even when the Italian text beside the id is the same.
                        retValue = retValue & systemDB.get_VociLingua(3341, "Ispezione") & ": " & valoreTxt
                    End If

                    'Toni (campo 1)
                    valoreTxt = actEsame.campo(1)
                    ' Toni comes from field 1 and follows the same blank-or-marker test.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3342, "Toni") & ": " & valoreTxt
                    End If

                    'Pause (campo 2)
                    valoreTxt = actEsame.campo(2)
                    ' Pause comes from field 2, printed alone.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3343, "Pause") & ": " & valoreTxt
                    End If

                    'Azione cardiaca(campo 3)
                    valoreTxt = actEsame.campo(3)
                    ' Azione cardiaca comes from field 3.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3344, "Azione Cardiaca") & ": " & valoreTxt
                    End If

                    'Polsi arteriosi periferici (campo 4)
                    valoreTxt = actEsame.campo(4)
                    ' Polsi arteriosi periferici comes from field 4.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3345, "Polsi Arteriosi Periferici") & ": " & valoreTxt
                    End If

                    'Circolo venoso arti inferiori (campo 5)
                    valoreTxt = actEsame.campo(5)
                    ' Circolo venoso comes from field 5.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3346, "Circolo Venoso Arti Inferiori") & ": " & valoreTxt
                    End If
                    'Note (campo 6)
                    valoreTxt = actEsame.campo(6)
                    ' Note closes the code 7 text and, like the others, is skipped when blank or
                    ' marked.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt
                    End If

                ' Hepatic layout: fields 0 to 5 are printed alone in index order, with field 5
                ' under the shared Note id.
                Case 8 'epatico
                    'ispezione (campo 0)
                    valoreTxt = actEsame.campo(0)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3355, "Ispezione") & ": " & valoreTxt
                    End If

                    'Palpazione (campo 1)
                    valoreTxt = actEsame.campo(1)
                    ' Palpazione here is a single field (1), unlike code 6 where Palpazione merges
                    ' two fields.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3356, "Palpazione") & ": " & valoreTxt
                    End If

                    'Debordo del margine inferiore del fegato (campo 2)
                    valoreTxt = actEsame.campo(2)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        ' The value is appended as stored; the unit in the Italian text beside the
                        ' id is neither added nor checked here, so a campo(2) of "3" prints as the
                        ' label followed by ": 3".
                        retValue = retValue & systemDB.get_VociLingua(3357, "Debordo del Margine Inferiore del Fegato (Cm)") & ": " & valoreTxt
                    End If

                    'Giordano (campo 3)
                    valoreTxt = actEsame.campo(3)
                    ' Giordano comes from field 3 and Murphy from field 4, both printed alone.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3358, "Giordano") & ": " & valoreTxt
                    End If
                    'Murphy (campo 4)
                    valoreTxt = actEsame.campo(4)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3359, "Murphy") & ": " & valoreTxt
                    End If

                    'Note (campo 5)
                    valoreTxt = actEsame.campo(5)
                    ' Note from field 5 ends the code 8 text.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt
                    End If

                ' Spine layout, printed in this order: the yes/no answers from fields 7 and 8,
                ' then fields 0 to 5 merged under one Alterazioni entry, then the note from field
                ' 6. The output order therefore differs from the index order.
                Case 9 'rachide
                    'campi si/no in valoreTxt
                    'Muscolatura dolente (se si in campo 7)
                    valoreTxt = actEsame.campo(7)
                    ' Yes/no mapping: only the exact value "S" gives the yes label; anything else,
                    ' including "", "@@@@@" or any other text, gives the no label. There is no
                    ' blank test here, so this entry is written for every code 9 record.
                    If valoreTxt = "S" Then
                        valoreTxt = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" Then
                        ' The separator goes in whenever retValue has text, since the yes/no entry
                        ' that follows is always written.
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3212, "Muscolatura paravertebrale dolente") & ": " & valoreTxt
                    'Apofisi vertebrali dolenti (se si in campo 8)
                    valoreTxt = actEsame.campo(8)
                    ' Field 8 uses the same mapping, so a code 9 text always holds both yes/no
                    ' entries, even when the form left them untouched.
                    If valoreTxt = "S" Then
                        valoreTxt = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3213, "Apofisi vertebrali dolenti") & ": " & valoreTxt

                    ' Fields 0 to 5 are merged left to right into one text. Trace: campo(0)="A",
                    ' campo(1)="", campo(2)="@@@@@", campo(3)="C", campo(4)="D", campo(5)="" gives
                    ' "A - C - D". If only campo(5) has text, the result is that text with no
                    ' leading joiner, because each join checks valoreTxt1 first.
                    valoreTxt1 = actEsame.campo(0)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    'Alterazioni sx (campo 1)
                    valoreTxt2 = actEsame.campo(1)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    'Alterazioni cs (campo 2)
                    valoreTxt2 = actEsame.campo(2)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    'Alterazioni dx (campo 3)
                    valoreTxt2 = actEsame.campo(3)
                    ' Each step reuses valoreTxt2, so only valoreTxt1 carries the merged text
                    ' between steps; reordering these steps changes the order of the values in the
                    ' output.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    'Alterazioni cd (campo 4)
                    valoreTxt2 = actEsame.campo(4)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    'Alterazioni (campo 5)
                    valoreTxt2 = actEsame.campo(5)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    'aggiungo "; " (solo se non è il primo campo)
                    If valoreTxt1 <> "" Then
                        ' The Alterazioni entry is written only if at least one of the six fields
                        ' had text, and its label appears once for all of them.
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3336, "Alterazioni") & ": " & valoreTxt1
                    End If

                    'Note (campo 6)
                    valoreTxt2 = actEsame.campo(6)
                    ' Note comes from field 6 but is printed last, after the yes/no and
                    ' Alterazioni entries built from other indexes.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt2
                    End If

                ' Chronic respiratory layout: three always-present yes/no answers from fields 9,
                ' 10 and 11, then fields 0 to 5 merged under Alterazioni, then the stored answers
                ' in fields 6 and 7, then the note in field 8.
                Case 10 'cronico respiratorio
                    'campi si/no in valoreTxt
                    'Muscolatura dolente (se si in campo 9)
                    valoreTxt = actEsame.campo(9)
                    ' Same "S"-only mapping as code 9; fields 9 and 10 reuse the ids 3212 and 3213
                    ' passed there.
                    If valoreTxt = "S" Then
                        valoreTxt = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3212, "Muscolatura paravertebrale dolente") & ": " & valoreTxt
                    'Apofisi vertebrali dolenti (se si in campo 10)
                    valoreTxt = actEsame.campo(10)
                    ' Field 10 gives the second yes/no entry, again written whatever the field
                    ' holds.
                    If valoreTxt = "S" Then
                        valoreTxt = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3213, "Apofisi vertebrali dolenti") & ": " & valoreTxt

                    'Ritmo dorso-lombare alterato (se si in campo 11)
                    valoreTxt = actEsame.campo(11)
                    ' Field 11 gives the third yes/no entry, specific to this code; like the other
                    ' two it has no blank test.
                    If valoreTxt = "S" Then
                        valoreTxt = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3227, "Ritmo dorso-lombare alterato") & ": " & valoreTxt

                    'su campo libero "Alterazioni"     
                    valoreTxt1 = actEsame.campo(0)
                    ' The merge over fields 0 to 5 mirrors code 9; campo(0)="@@@@@", campo(1)="B"
                    ' and campo(4)="E" with the rest blank give "B - E".
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(1)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(2)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(3)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(4)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(5)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    'aggiungo "; " (solo se non è il primo campo)
                    If valoreTxt1 <> "" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3336, "Alterazioni") & ": " & valoreTxt1
                    End If

                    '"Tossisce così per almeno 3 mesi all'anno" (se sì campo 6)
                    valoreTxt2 = actEsame.campo(6)
                    ' Unlike fields 9 to 11, the answers in fields 6 and 7 are not mapped to yes
                    ' or no labels. The stored text is printed as is, and a blank or marked answer
                    ' omits the question entirely.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3238, "Tossisce così per almeno tre mesi all'anno?") & ": " & valoreTxt2
                    End If

                    '"Espettora abitualmente quando si alza durante il giorno o la notte" (se sì campo 7)
                    valoreTxt2 = actEsame.campo(7)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3239, "Espettora abitualmente quando si alza durante il giorno o la notte?") & ": " & valoreTxt2
                    End If

                    'Note (campo 8)
                    valoreTxt2 = actEsame.campo(8)
                    ' Note from field 8 closes the code 10 text.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt2
                    End If

                ' Upper-limb locomotor layout with four uppercase section headers: shoulder,
                ' elbow, wrist and functional tests. Each header is written unconditionally, so it
                ' appears even when none of its fields has a value.
                Case 11 'locomotore
                    ' Headers get "; " whenever retValue has text, without the ": " test used for
                    ' entries. A header whose section wrote nothing is therefore followed directly
                    ' by "; " and the next header.
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If
                    ' ToUpper without arguments follows the current culture. The header ends with
                    ' ": ", which the entries below test for.
                    retValue = retValue & systemDB.get_VociLingua(3422, "Articolazione scapolo-omerale").ToUpper & ": "
                    'Articolazione scapolo-omerale
                    'ispezione (campo 0 e 1)
                    valoreTxt1 = actEsame.campo(0)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(1)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    ' Shoulder Ispezione merges fields 0 and 1 with the pair rule.
                    If valoreTxt1 <> "" Then
                        'specifica: a parte Ispezione, gli altri controlli sono preceduti dal ":"
                        'aggiungo ": " se è il primo campo al posto di ";"
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            ' Inside a section the separator is skipped when retValue ends with ":
                            ' ", which happens right after a header, so the first entry reads
                            ' straight after it. Trace: "...; HEADER: " plus an Ispezione of x
                            ' gives "...; HEADER: " then the Ispezione label and ": x". A later
                            ' Elevazione of 90 then gets "; " because the text now ends with "x".
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3427, "Ispezione") & ": " & valoreTxt1
                    End If
                    
                    'Elevazione (campo 2)
                    valoreTxt = actEsame.campo(2)
                    ' Fields 2 to 5 are single values, each using the same ": "-aware separator
                    ' test.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3428, "Elevazione") & ": " & valoreTxt
                    End If
                    'Abduzione (campo 3)
                    valoreTxt = actEsame.campo(3)
                    ' Abduzione comes from field 3.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3429, "Abduzione") & ": " & valoreTxt
                    End If
                    'Rotazione interna (campo 4)
                    valoreTxt = actEsame.campo(4)
                    ' Rotazione interna comes from field 4, and Rotazione esterna from field 5.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3430, "Rotazione interna") & ": " & valoreTxt
                    End If
                    'Rotazione esterna (campo 5)
                    valoreTxt = actEsame.campo(5)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3431, "Rotazione esterna") & ": " & valoreTxt
                    End If


                    ' The elbow header is appended even if the shoulder section wrote no entry.
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If
                    retValue = retValue & systemDB.get_VociLingua(3423, "Articolazione del gomito").ToUpper & ": "
                    'Articolazione del gomito
                    'Ispezione campo 6
                    valoreTxt = actEsame.campo(6)
                    ' Elbow Ispezione is a single field (6). Palpazione, Flessione, Estensione,
                    ' Pronazione and Supinazione below each merge a pair: 7-8, 9-10, 11-12, 13-14
                    ' and 15-16.
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3432, "Ispezione") & ": " & valoreTxt
                    End If
                    'Palpazione campo 7 e 8
                    valoreTxt1 = actEsame.campo(7)
                    ' The marker is cleared in the first field of the pair, as in the shoulder
                    ' block.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(8)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3433, "Palpazione") & ": " & valoreTxt1
                    End If
                    'Flessione (campo 9 e 10)
                    valoreTxt1 = actEsame.campo(9)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    ' Field 10 joins field 9 only when it has real text.
                    valoreTxt2 = actEsame.campo(10)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3434, "Flessione") & ": " & valoreTxt1
                    End If
                    'Estensione (campo 11 e 12)
                    valoreTxt1 = actEsame.campo(11)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    ' Field 12 completes the Estensione pair.
                    valoreTxt2 = actEsame.campo(12)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3435, "Estensione") & ": " & valoreTxt1
                    End If

                    'Pronazione (campo 13 e 14)
                    valoreTxt1 = actEsame.campo(13)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    ' Field 14 completes the Pronazione pair.
                    valoreTxt2 = actEsame.campo(14)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3436, "Pronazione") & ": " & valoreTxt1
                    End If

                    'Supinazione (campo 15 e 16)
                    valoreTxt1 = actEsame.campo(15)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    ' Field 16 completes the Supinazione pair, the last elbow entry.
                    valoreTxt2 = actEsame.campo(16)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3437, "Supinazione") & ": " & valoreTxt1
                    End If


                    'Articolazione radio-carpica
                    If retValue <> "" Then
                        ' Wrist header, then Ispezione from field 17 alone and four pairs: 18-19,
                        ' 20-21, 22-23 and 24-25.
                        retValue = retValue & "; "
                    End If
                    retValue = retValue & systemDB.get_VociLingua(3424, "Articolazione radio-carpica").ToUpper & ": "

                    'Ispezione campo 17
                    valoreTxt = actEsame.campo(17)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3438, "Ispezione") & ": " & valoreTxt
                    End If

                    'Palpazione campo 18 e 19
                    valoreTxt1 = actEsame.campo(18)
                    ' Wrist Palpazione merges fields 18 and 19.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(19)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3439, "Palpazione") & ": " & valoreTxt1
                    End If

                    'Estensione  (campo 20 e 21)
                    valoreTxt1 = actEsame.campo(20)
                    ' Wrist Estensione merges fields 20 and 21.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(21)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3440, "Estensione") & ": " & valoreTxt1
                    End If

                    'Flessione  (campo 22 e 23)
                    valoreTxt1 = actEsame.campo(22)
                    ' Wrist Flessione merges fields 22 and 23.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(23)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3441, "Flessione") & ": " & valoreTxt1
                    End If

                    'Inclinazione laterale  (campo 24 e 25)
                    valoreTxt1 = actEsame.campo(24)
                    ' Inclinazione laterale merges fields 24 and 25 and ends the wrist section.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(25)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3442, "Inclinazione laterale") & ": " & valoreTxt1
                    End If

                    'Test funzionali "Test di funzionalità degli arti superiori"
                    If retValue <> "" Then
                        ' Functional tests header; its entries are a pair 26-27, a single 28, a
                        ' pair 29-30, then three singles 31 to 33.
                        retValue = retValue & "; "
                    End If
                    retValue = retValue & systemDB.get_VociLingua(3425, "Test funzionali arti superiori").ToUpper & ": "

                    'Test di stancabilità
                    valoreTxt1 = actEsame.campo(26)
                    ' Test di stancabilità merges fields 26 and 27.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(27)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3443, "Test di stancabilità") & ": " & valoreTxt1
                    End If
                    'test del candeliere

                    valoreTxt = actEsame.campo(28)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        ' Test del candeliere is a single value, so it uses the single-field test
                        ' while keeping the ": " rule.
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3444, "Test del candeliere") & ": " & valoreTxt
                    End If
                    'phalen test
                    valoreTxt1 = actEsame.campo(29)
                    ' Phalen test merges fields 29 and 30.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(30)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3445, "Phalen test") & ": " & valoreTxt1
                    End If


                    valoreTxt2 = actEsame.campo(31)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        ' The last three tests use only the non-empty test, not the ": " test. If
                        ' none of fields 26 to 30 had text, the first of them follows the header
                        ' as "HEADER: ; " plus its label, while later ones are separated normally.
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3447, "Test epicondilite") & ": " & valoreTxt2
                    End If

                    valoreTxt2 = actEsame.campo(32)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        ' Dito a scatto comes from field 32.
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3448, "Dito a scatto") & ": " & valoreTxt2
                    End If

                    valoreTxt2 = actEsame.campo(33)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        ' Finkelstein comes from field 33 and closes the code 11 text.
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3449, "Finkelstein") & ": " & valoreTxt2
                    End If

                ' Lower-limb locomotor layout with three headers: hip, knee and ankle. Hip entries
                ' are four pairs (0-1, 2-3, 4-5, 6-7). The knee has a single field 8, pairs 9-10
                ' and 11-12, and a yes/no from field 20. The ankle has singles 13 and 14, pairs
                ' 15-16 and 17-18, and a yes/no from field 22.
                Case 12 'locomotore
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If
                    retValue = retValue & systemDB.get_VociLingua(3408, "Articolazione coxo-femorale").ToUpper & ": "

                    ' Hip Flessione merges fields 0 and 1; as the first entry after the header it
                    ' gets no "; " because the text ends with ": ".
                    valoreTxt1 = actEsame.campo(0)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(1)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3411, "Flessione") & ": " & valoreTxt1
                    End If

                    'Abduzione (campo 2)
                    valoreTxt1 = actEsame.campo(2)
                    ' Abduzione merges fields 2 and 3.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(3)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3412, "Abduzione") & ": " & valoreTxt1
                    End If

                    'Adduzione (campo 4)
                    valoreTxt1 = actEsame.campo(4)
                    ' Adduzione merges fields 4 and 5.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(5)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3413, "Adduzione") & ": " & valoreTxt1
                    End If

                    'Rotazione interna ed esterna (campo 6)
                    valoreTxt1 = actEsame.campo(6)
                    ' Rotazione interna ed esterna merges fields 6 and 7 and ends the hip section.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(7)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3414, "Rotazione interna ed esterna") & ": " & valoreTxt1
                    End If

                    'Articolazione del ginocchio
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If
                    ' The knee header is appended unconditionally, after "; ".
                    retValue = retValue & systemDB.get_VociLingua(3409, "Articolazione del ginocchio").ToUpper & ": "
                    'Ispezione campo 8
                    valoreTxt2 = actEsame.campo(8)
                    ' Knee Ispezione reads field 8 into valoreTxt2 but treats it as a single
                    ' value.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3415, "Ispezione") & ": " & valoreTxt2
                    End If

                    'Palpazione campo 9 e 10
                    valoreTxt1 = actEsame.campo(9)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(10)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3416, "Palpazione") & ": " & valoreTxt1
                    End If
                    'Flessione sulla coscia (campo 11 e 12)
                    valoreTxt1 = actEsame.campo(11)
                    ' Flessione della gamba sulla coscia merges fields 11 and 12.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(12)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3417, "Flessione della gamba sulla coscia") & ": " & valoreTxt1
                    End If
                    'Ipomiotrofia di coscia (campo 20)
                    valoreTxt1 = actEsame.campo(20)
                    ' This yes/no answer is always written in the knee section, and only "S" maps
                    ' to the yes label. Because it is always written, the ": " test in front of it
                    ' matters only when no other knee entry came before.
                    If valoreTxt1 = "S" Then
                        valoreTxt1 = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt1 = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" And Right(retValue, 2) <> ": " Then
                        ' With no earlier knee entry, the answer follows the header directly;
                        ' otherwise "; " goes in front of it.
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3418, "Ipomiotrofia di coscia") & ": " & valoreTxt1

                    'Articolazione tibio-astragalica
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If
                    ' The ankle header is appended unconditionally, like the others.
                    retValue = retValue & systemDB.get_VociLingua(3410, "Articolazione tibio-astragalica").ToUpper & ": "

                    'Ispezione campo 13
                    valoreTxt1 = actEsame.campo(13)
                    If valoreTxt1 <> "" And valoreTxt1 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        ' Ids 3415 and 3416 are passed again for the ankle Ispezione and
                        ' Palpazione, so both sections look up the same texts.
                        retValue = retValue & systemDB.get_VociLingua(3415, "Ispezione") & ": " & valoreTxt1
                    End If
                    
                    'Palpazione campo 14
                    valoreTxt1 = actEsame.campo(14)
                    ' Palpazione here is a single field (14), unlike the knee, where it merges 9
                    ' and 10.
                    If valoreTxt1 <> "" And valoreTxt1 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3416, "Palpazione") & ": " & valoreTxt1
                    End If


                    'Flessione dorsale (campo 15 e 16)
                    valoreTxt1 = actEsame.campo(15)
                    ' Flessione dorsale merges fields 15 and 16.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(16)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3419, "Flessione dorsale") & ": " & valoreTxt1
                    End If

                    'Flessione plantare (campo 17 e 18)
                    valoreTxt1 = actEsame.campo(17)
                    ' Flessione plantare merges fields 17 and 18.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If

                    valoreTxt2 = actEsame.campo(18)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3420, "Flessione plantare") & ": " & valoreTxt1
                    End If

                    'Ipomiotrofia di sura (campo 22)
                    valoreTxt1 = actEsame.campo(22)
                    ' The ankle yes/no from field 22 closes the code 12 text and, like the knee
                    ' one, appears in every code 12 result.
                    If valoreTxt1 = "S" Then
                        valoreTxt1 = systemDB.get_VociLingua(3606, "SI")
                    Else
                        valoreTxt1 = systemDB.get_VociLingua(3607, "NO")
                    End If
                    'aggiungo "; " (solo se non è il primo campo)
                    If retValue <> "" And Right(retValue, 2) <> ": " Then
                        retValue = retValue & "; "
                    End If

                    retValue = retValue & systemDB.get_VociLingua(3421, "Ipomiotrofia di sura") & ": " & valoreTxt1

                ' Dermatological layout with no headers: singles 0 to 3, fields 4 to 9 merged
                ' under Alterazioni, and the note from field 10.
                Case 13 'dermatologico
                    'cute (campo 0)
                    valoreTxt = actEsame.campo(0)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3337, "Cute") & ": " & valoreTxt
                    End If

                    'Annessi cutanei (campo 1)
                    valoreTxt = actEsame.campo(1)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3338, "Annessi Cutanei") & ": " & valoreTxt
                    End If

                    'Sottocute e Pannicolo Adiposo (campo 2)
                    valoreTxt = actEsame.campo(2)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3339, "Sottocute e Pannicolo Adiposo") & ": " & valoreTxt
                    End If

                    'Mucose (campo 3)
                    valoreTxt = actEsame.campo(3)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3340, "Mucose") & ": " & valoreTxt
                    End If

                    'su campo libero "Alterazioni"  
                    valoreTxt1 = actEsame.campo(4)
                    ' The merge of fields 4 to 9 follows the same left-to-right rule as code 9;
                    ' with only campo(6)="X" and campo(9)="Y" filled, the result is "X - Y".
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(5)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(6)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(7)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(8)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    valoreTxt2 = actEsame.campo(9)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If

                    'aggiungo "; " (solo se non è il primo campo)
                    If valoreTxt1 <> "" Then
                        ' Alterazioni passes id 3336, as codes 9 and 10 do.
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3336, "Alterazioni") & ": " & valoreTxt1
                    End If

                    'Note (campo 10)
                    valoreTxt2 = actEsame.campo(10)
                    ' Note from field 10 ends the code 13 text.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt2
                    End If

                ' Other-organs layout: two merged pairs, 0-1 and 2-3, then the note from field 4.
                ' Alterazioni here passes id 3347, not 3336.
                Case 14 'altri organi ed apparati
                    'Alterazioni (campo 0 e 1)
                    valoreTxt1 = actEsame.campo(0)
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(1)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3347, "Alterazioni") & ": " & valoreTxt1
                    End If

                    'Altri organi ed apparati (campo 2 e 3)
                    valoreTxt1 = actEsame.campo(2)
                    ' Fields 2 and 3 merge under the Altri organi ed apparati label.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(3)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3348, "Altri organi ed apparati") & ": " & valoreTxt1
                    End If

                    'Note (campo 4)
                    valoreTxt2 = actEsame.campo(4)
                    ' Note from field 4 uses the shared id 3216.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt2
                    End If

                ' Thyroid layout with three headers: Tiroide (singles 0 and 1), Segni oculari
                ' (pair 2-3) and Visus (singles 5 to 10). These are followed by fields 11 and 12
                ' and, last, the note in field 4.
                Case 15 'tiroideo
                    If retValue <> "" Then
                        retValue = retValue & "; "
                    End If
                    'Tiroide
                    retValue = retValue & systemDB.get_VociLingua(3452, "Tiroide").ToUpper & ": "

                    'Ispezione (campo 0)
                    valoreTxt2 = actEsame.campo(0)
                    ' Thyroid Ispezione; the ": " test keeps it right after the header.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3454, "Ispezione") & ": " & valoreTxt2
                    End If

                    'Palpazione (campo 1)
                    valoreTxt2 = actEsame.campo(1)
                    ' Palpazione from field 1 gets "; " only if Ispezione was written.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3455, "Palpazione") & ": " & valoreTxt2
                    End If

                    'segni oculari
                    If retValue <> "" Then
                        ' The Segni oculari header is written even if the thyroid section had no
                        ' entries.
                        retValue = retValue & "; "
                    End If
                    retValue = retValue & systemDB.get_VociLingua(3453, "Segni oculari").ToUpper & ": "
                    'Ispezione (campo 2 e 3)
                    valoreTxt1 = actEsame.campo(2)
                    ' Eye Ispezione merges fields 2 and 3.
                    If valoreTxt1 = "@@@@@" Then
                        valoreTxt1 = ""
                    End If
                    valoreTxt2 = actEsame.campo(3)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        If valoreTxt1 <> "" Then
                            valoreTxt1 = valoreTxt1 & " - "
                        End If
                        valoreTxt1 = valoreTxt1 & valoreTxt2
                    End If
                    If valoreTxt1 <> "" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3456, "Ispezione") & ": " & valoreTxt1
                    End If

                    'Visus
                    If retValue <> "" Then
                        ' Visus header; its six entries are single fields 5 to 10, each tested for
                        ' the ": " ending.
                        retValue = retValue & "; "
                    End If
                    retValue = retValue & systemDB.get_VociLingua(5149, "Visus").ToUpper & ": "
                    'campo 5 OS/NC
                    valoreTxt2 = actEsame.campo(5)
                    ' OS/NC from field 5 is the first Visus entry when present.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5150, "OS/NC") & ": " & valoreTxt2
                    End If

                    'campo 6 "OD/NC"
                    valoreTxt2 = actEsame.campo(6)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5151, "OD/NC") & ": " & valoreTxt2
                    End If

                    'campo 7 BIN/NC
                    valoreTxt2 = actEsame.campo(7)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5152, "BIN/NC") & ": " & valoreTxt2
                    End If

                    'campo 8 "OS/C"
                    valoreTxt2 = actEsame.campo(8)
                    ' Fields 8 to 10 continue the Visus entries with the same rule.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5153, "OS/C") & ": " & valoreTxt2
                    End If

                    'campo 9 "OD/C"
                    valoreTxt2 = actEsame.campo(9)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5154, "OD/C") & ": " & valoreTxt2
                    End If

                    'campo 10 "BIN/C"
                    valoreTxt2 = actEsame.campo(10)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" And Right(retValue, 2) <> ": " Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5155, "BIN/C") & ": " & valoreTxt2
                    End If

                    valoreTxt2 = actEsame.campo(11)
                    ' Fields 11 and 12 use only the non-empty test, so they get "; " even right
                    ' after the Visus header, and no header of their own introduces them.
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5156, "Discriminazione colori") & ": " & valoreTxt2
                    End If

                    valoreTxt2 = actEsame.campo(12)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(5157, "Otoscopia") & ": " & valoreTxt2
                    End If


                    ' Field 4 is read last, so the note closes the code 15 text even though its
                    ' index comes before the Visus fields. It passes id 3457 rather than the
                    ' shared 3216.
                    valoreTxt2 = actEsame.campo(4)
                    If valoreTxt2 <> "" And valoreTxt2 <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3457, "Note") & ": " & valoreTxt2
                    End If

                ' Neurological layout: fields 0 to 5 printed alone in index order, with field 5
                ' under the shared Note id.
                Case 16 'neurologico
                    'Riflessi O.T. (campo 0)
                    valoreTxt = actEsame.campo(0)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3350, "Riflessi O.T.") & ": " & valoreTxt
                    End If

                    'Mingazzini (campo 1)
                    valoreTxt = actEsame.campo(1)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3351, "Mingazzini") & ": " & valoreTxt
                    End If

                    'Prova Indice Naso (campo 2)
                    valoreTxt = actEsame.campo(2)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3352, "Prova Indice Naso") & ": " & valoreTxt
                    End If

                    'Manovra di Lasegue (campo 3)
                    valoreTxt = actEsame.campo(3)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3353, "Manovra di Lasegue") & ": " & valoreTxt
                    End If

                    'Muscolatura (campo 4)
                    valoreTxt = actEsame.campo(4)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3354, "Muscolatura") & ": " & valoreTxt
                    End If

                    'Note (campo 5)
                    valoreTxt = actEsame.campo(5)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        'aggiungo "; " (solo se non è il primo campo)
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & systemDB.get_VociLingua(3216, "Note") & ": " & valoreTxt
                    End If
                ' Genetic test layout: fields 0 to 5 are appended as bare values with no label,
                ' separated by "; ". With campo(0)="A", campo(1)="@@@@@" and campo(2)="B", the
                ' starting text is followed by "; A; B".
                Case 17 'test genetici
                    valoreTxt = actEsame.campo(0)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & valoreTxt
                    End If
                    valoreTxt = actEsame.campo(1)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & valoreTxt
                    End If
                    valoreTxt = actEsame.campo(2)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & valoreTxt
                    End If
                    valoreTxt = actEsame.campo(3)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & valoreTxt
                    End If
                    valoreTxt = actEsame.campo(4)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & valoreTxt
                    End If
                    valoreTxt = actEsame.campo(5)
                    If valoreTxt <> "" And valoreTxt <> "@@@@@" Then
                        If retValue <> "" Then
                            retValue = retValue & "; "
                        End If

                        retValue = retValue & valoreTxt
                    End If
                ' Codes 18 to 22 have empty branches, so they return only the starting text.
                Case 18 'Test genetico Spermiogramma
                Case 19 'Test genetico Visita Ginecologica 
                Case 20 'Test genetico Visita Dietologica
                Case 21 'Test genetico Visita di Controllo 
                Case 22 'Test genetico Mirata al paziente (senza esami)
            End Select

            ' Assigning to the function name sets the return value; this is reached only when no
            ' exception occurred.
            getTestoAlterato = retValue
        Catch ex As Exception
            ' Any exception raised while reading fields or looking up labels is passed to
            ' ExceptionMessage, and the partial text is dropped.
            ExceptionMessage(ex)
            ' On failure callers receive "", not the text built up to the point of the exception.
            getTestoAlterato = ""
        End Try
    End Function

End Module
