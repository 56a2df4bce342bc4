' Fills Record_Stampa_Tes print records with heading texts and Record_Stampa_Det detail rows for a
' worker's health and risk folder forms. riempiTab_DOSP_Righe_C takes a row counter and a group
' number by reference and appends a fixed form of section titles, labels, dotted fill-in blanks
' and option lines, so numbering carries on across sections. riempiTab_CartellaNEW calls its
' section builders and the per-visit builder in a fixed order, threading one row counter through
' them and raising the group number after each section. riempiTab_CartellaOLD sets the same kind
' of heading and hands only the worker's last recorded visit to the visit builder. The functions
' return 1 on success and -1 after ExceptionMessage has reported a caught exception, and the two
' folder builders also pass on a zero or negative result from a callee.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Bralatix.UI

Partial Module FunzioniStampa


#Region "Cessazione rischio Ionizzanti - tabella"
    ' -------------------------------------------------------------------------
    Private Function riempiTab_DOSP_Righe_C(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceLav As Integer) As Integer
        ' One row buffer is reused for every row. Each row starts with Reset(True), gets the group
        ' number and the next row number, optionally some text fields, and is then appended to
        ' actStampa.elencoRighe.
        Dim oneElem As Record_Stampa_Det
        Dim ret As Integer
        Dim padQ As String, padP As String
        Dim nf1 As String, nf2 As String
        Dim J As Integer
        Dim i As Integer, j2 As Integer
        oneElem = New Record_Stampa_Det

        nf1 = ""
        nf2 = ""
        Try

            ' padQ becomes 200 underscores, used cut to 150 as the separator line between handover
            ' blocks. padP becomes 50 dots, appended after labels as a dotted blank.
            padQ = ""
            For J = 1 To 200
                padQ &= "_"
            Next
            padP = ""
            For J = 1 To 50
                padP &= "."
            Next

            ' The title row uses field 28, section titles use field 0, and body lines use field 1.
            ' numRiga is ByRef, so the caller continues numbering from the last row added here.
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Each text comes from get_VociLingua with a numeric key and an Italian default, and
            ' Left(..., 200) caps it at 200 characters. When a label plus its 50 dots is longer
            ' than that, the tail of the dots is cut first.
            oneElem.ore(28) = Left(systemDB.get_VociLingua(4280, "CONSERVAZIONE DEL DOCUMENTO SANITARIO PERSONALE"), 200)
            actStampa.elencoRighe.Add(oneElem)


            ' vuota
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 1
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(0) = Left(systemDB.get_VociLingua(4281, "1. CESSAZIONE DALL'INCARICO DEL MEDICO"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 10
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' Three identical handover blocks of 12 rows each, plus a separator pair after the
            ' first two, give 3*12 + 2*2 = 40 rows. With numRiga at 0 on entry, the four rows
            ' before the loop leave it at 4 and the loop ends at 44.
            For i = 1 To 3


                ' 1
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(1) = Left(systemDB.get_VociLingua(4285, "Per cessazione dell'incarico, avvenuta il") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 2
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(1) = Left(systemDB.get_VociLingua(4286, "il presente Documento Sanitario Personale, completo di n.") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 3
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(1) = Left(systemDB.get_VociLingua(4287, "allegati, viene consegnato al Medico Dott.") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 4
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                actStampa.elencoRighe.Add(oneElem)

                ' 20
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                ' A date label in field 4 and a signature caption in field 5, each followed by
                ' dots, form the two-column signature line that repeats after each block of
                ' statements below.
                oneElem.ore(4) = Left(systemDB.get_VociLingua(4278, "Data") & padP, 200)
                oneElem.ore(5) = Left(systemDB.get_VociLingua(4288, "Firma del medico uscente") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 29
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                actStampa.elencoRighe.Add(oneElem)

                ' 30
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(1) = Left(systemDB.get_VociLingua(4289, "Dichiaro di ricevere dal Dott.") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 31
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(1) = Left(systemDB.get_VociLingua(4290, "che cessa dall'incarico, il presente documento completo di n.") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 32
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(1) = Left(systemDB.get_VociLingua(4291, "allegati."), 200)
                actStampa.elencoRighe.Add(oneElem)

                ' 33
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                actStampa.elencoRighe.Add(oneElem)

                ' 40
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                oneElem.ore(4) = Left(systemDB.get_VociLingua(4278, "Data") & padP, 200)
                oneElem.ore(5) = Left(systemDB.get_VociLingua(4292, "Il medico subentrante") & padP, 200)
                actStampa.elencoRighe.Add(oneElem)

                ' tagglio
                ' 37
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                actStampa.elencoRighe.Add(oneElem)

                ' The cut line of 150 underscores and a blank row are added only while i is 1 or
                ' 2, so the third block runs straight into the blank row that opens section 2.
                If i < 3 Then
                    ' riga x tagglio
                    ' 1
                    oneElem.Reset(True)
                    oneElem.gruppo = numGruppo
                    numRiga += 1
                    oneElem.riga = numRiga
                    oneElem.ore(1) = Left(padQ, 150)
                    actStampa.elencoRighe.Add(oneElem)


                    ' 37
                    oneElem.Reset(True)
                    oneElem.gruppo = numGruppo
                    numRiga += 1
                    oneElem.riga = numRiga
                    actStampa.elencoRighe.Add(oneElem)
                End If
            Next


            ' riga vuota
            ' 37
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 57
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Section 2 starts here, again with its title in field 0 and a second title line below
            ' it.
            oneElem.ore(0) = Left(systemDB.get_VociLingua(4282, "2. CONSERVAZIONE DEL DOCUMENTO SANITARIO PERSONALE"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 58
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(0) = Left(systemDB.get_VociLingua(4283, "(IN COSTANZA DI RAPPORTO DI LAVORO)"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 59
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 60
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4293, "Il Lavoratore") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 81
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' This label and the others that take padP leave a dotted space after the text on the
            ' same row.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4294, "ha cessato il lavoro comportante esposizione al rischio da R.I. il") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 82
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Three translated fragments alternate with two 50-dot blanks, and Left cuts the
            ' combined string to 200. The blanks alone take 100 characters, so if the fragments
            ' exceed the other 100, the closing ") per:" is lost first.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4295, "(notificato il") & padP & systemDB.get_VociLingua(4296, "all.n.") & padP & systemDB.get_VociLingua(4297, ") per:"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 83
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Option rows put "." in field 26 and the option text in field 27. The four rows
            ' starting here list the alternative reasons that follow the "per:" line.
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4298, "trasferimento ad altra attività"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 84
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4299, "cessazione del reparto"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 85
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4300, "declassificazione"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 86
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4301, "altre ragioni"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 87
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' The NO/SI pair after this question uses the same two-field option layout.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4302, "Si giudica necessaria la prosecuzione della sorveglianza medica"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 88
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4303, "NO"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 89
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4304, "SI"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' **  con visita medica
            ' 90
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' The frequency choices below apply to this "with medical visit" line and use the
            ' option layout again.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4305, "con visita medica"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 91
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4306, "Semestrale"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 92
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4307, "Annuale"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 93
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4308, "Altro"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 94
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' After this request for further tests, two empty rows follow with no text fields set.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4309, "previa esecuzione dei seguenti accertamenti integrativi"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 95
            For j2 = 1 To 2
                oneElem.Reset(True)
                oneElem.gruppo = numGruppo
                numRiga += 1
                oneElem.riga = numRiga
                actStampa.elencoRighe.Add(oneElem)
            Next

            ' 98
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' The notification date and the "a mezzo" line each end in a dotted blank.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4310, "Notifica della prosecuzione sorveglianza medica al Datore di lavoro effettuata il") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 99
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4311, "a mezzo") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 100
            ' riga vuota
            ' 95
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 101
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' This date and signature pair closes section 2's continuation part. The same key 4278
            ' is reused for every "Data" caption.
            oneElem.ore(4) = Left(systemDB.get_VociLingua(4278, "Data") & padP, 200)
            oneElem.ore(5) = Left(systemDB.get_VociLingua(4316, "Firma del medico") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 103
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 104
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4313, "Il presente Documento Sanitario Personale completo di n.") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 105
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Two translated fragments are joined with one space before the 200-character cut, so
            ' a long first fragment shortens the second.
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4314, "allegati viene conservato in conformità a quanto previsto dall'art. 140") & " " & systemDB.get_VociLingua(4315, "comma 3 del Dlgs 101/2020"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 105
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4317, "presso") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 106
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 107
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(4) = Left(systemDB.get_VociLingua(4278, "Data") & padP, 200)
            oneElem.ore(5) = Left(systemDB.get_VociLingua(4316, "Firma del medico") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' tagglio
            ' 110
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)


            ' 117
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Section 3 follows the same pattern: a title in field 0, a blank row, then body lines
            ' in field 1.
            oneElem.ore(0) = Left(systemDB.get_VociLingua(4284, "3. CESSAZIONE DELL'IMPRESA/RISOLUZIONE DEL RAPPORTO DI LAVORO"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' vuota
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 118
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4318, "Il presente documento sanitario, completo di n.") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 119
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4319, "allegati, unitamente ai documenti previsti dal") & " " & systemDB.get_VociLingua(4320, "DLgs 101/2020, viene trasmesso, ai sensi dell'art.140 comma 4"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 120
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4321, "del D.Lgs. 101/20, all’INAIL, per:"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 121
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            ' This option carries its own dotted date blank inside field 27 rather than on a
            ' separate row.
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4322, "Cessazione dell'attività di impresa, avvenuta il") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 122
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' Only field 27 is set and field 26 has no ".", so this row reads as a continuation of
            ' the option above. The same "notificata il" key serves both options.
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4323, "notificata il") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 123
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(26) = "."
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4324, "Risoluzione del rapporto di lavoro, avvenuta il") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 124
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(27) = Left(systemDB.get_VociLingua(4323, "notificata il") & padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 125
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            ' 126
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4325, "Copia del presente Documento viene consegnata/spedita per raccomandata al lavoratore,"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 127
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4326, "ai sensi dell'art. 140 comma 2 del Dlgs 101/2020."), 200)
            actStampa.elencoRighe.Add(oneElem)


            ' 128
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4327, "Al lavoratore sono state fornite le eventuali indicazioni relative alle prescrizioni"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 129
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4328, "mediche da osservare dopo la cessazioine delle attività lavorative,"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 130
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(1) = Left(systemDB.get_VociLingua(4329, "ai sensi dell'art.136 comma 7 del Dlgs 101/2020."), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 131
            ' 132
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            ' The closing row has three columns in fields 10, 23 and 5, unlike the two-column
            ' pairs above. The row after the blank puts a 50-dot line under each of these captions
            ' in the same fields.
            oneElem.ore(10) = Left(systemDB.get_VociLingua(4278, "Data"), 200)
            oneElem.ore(23) = Left(systemDB.get_VociLingua(4330, "Il medico incaricato"), 200)
            oneElem.ore(5) = Left(systemDB.get_VociLingua(4293, "Il Lavoratore"), 200)
            actStampa.elencoRighe.Add(oneElem)

            ' 133
            ' 134 vuota
            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            actStampa.elencoRighe.Add(oneElem)

            oneElem.Reset(True)
            oneElem.gruppo = numGruppo
            numRiga += 1
            oneElem.riga = numRiga
            oneElem.ore(10) = Left(padP, 200)
            oneElem.ore(23) = Left(padP, 200)
            oneElem.ore(5) = Left(padP, 200)
            actStampa.elencoRighe.Add(oneElem)

            ' ret becomes 1 only after every row is added. If an exception occurs, the rows
            ' already appended stay in the list and numRiga stays advanced, while -1 is returned.
            ret = 1

        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try

        Return ret
    End Function
#End Region

#Region "vecchia cartella sanitaria"
    ''' <summary>
    ''' Fills the old-style folder heading, then leaves all detail rows to riempiTab_Visita_Righe
    ''' for the worker's last recorded visit only, starting from row 0 and group 0.
    ''' </summary>
    Private Function riempiTab_CartellaOLD(ByRef actStampa As Record_Stampa_Tes, ByVal codiceLav As Integer) As Integer
        Dim ret As Integer
        Dim head() As String
        Dim i As Integer
        Dim lastRiga As Integer = 0
        Dim numGruppo As Integer = 0
        Dim codiceReparto As Integer = 0
        Dim nomeReparto As String = "", codUltimaVisita As String = ""

        Try
            ' GetIntestazione is called with the old-folder print type. Its first three entries go
            ' to testo 20 to 22, each cut to 100 characters, and an array with fewer than three
            ' entries throws and ends up as -1 in the Catch.
            head = GetIntestazione(TipoStampa.lav_cartellaSanitariaOld)

            ' The title is capped at 50 characters after the fixed prefix and the translated name
            ' are joined.
            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.get_VociLingua(4574, "Cartella Sanitaria e di Rischio"), 50)
            actStampa.testo(20) = Left(head(0), 100)
            actStampa.testo(21) = Left(head(1), 100)
            actStampa.testo(22) = Left(head(2), 100)
            ' testo(11) is set to "X" only when the system parameter SysBloccaDataStampa equals
            ' "S"; otherwise this code does not touch it.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            actStampa.testo(2) = Left(systemDB.get_VociLingua(5270, "Azienda/Reparto"), 100)
            actStampa.testo(3) = Left(systemDB.get_VociLingua(4003, "Lavoratore:"), 100)

            ' carico squadra
            If IsNumeric(actStampa.docKey(5)) Then
                codiceReparto = CInt(actStampa.docKey(5))
                nomeReparto = archivioDB.GetAttributo("L_nomeDittaReparto", codiceReparto, #1/1/1900#, #1/1/1900#, "", TipoTabellaAttributi.LAVORATORE)
                actStampa.testo(4) = Left(nomeReparto, 100)
            End If
            actStampa.testo(5) = Left(actStampa.docKey(6), 100)
            ' The last-visit code is stored as a worker attribute. A numeric value such as "123"
            ' becomes 123, and the visit builder's result is returned straight from inside the
            ' Try. A non-numeric value leaves only the heading filled and returns 1.
            codUltimaVisita = archivioDB.GetAttributo("L_codUltimaVisita", codiceLav, #1/1/1900#, #1/1/1900#, "", TipoTabellaAttributi.LAVORATORE)
            If IsNumeric(codUltimaVisita) Then
                i = CInt(codUltimaVisita)
                ' Exceptions thrown inside riempiTab_Visita_Righe still reach the Catch below and
                ' turn into -1.
                Return riempiTab_Visita_Righe(actStampa, lastRiga, numGruppo, i, True, "OLD")
            Else
                ret = 1
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try

        Return ret
    End Function

#End Region

#Region "nuova Cartella Sanitaria"
    ' ------------------------------------------------------------------------
    '
    ' ------------------------------------------------------------------------
    '
    Private Function riempiTab_CartellaNEW(ByRef actStampa As Record_Stampa_Tes, ByVal codiceLav As Integer) As Integer
        ' Builds the new-style folder: heading fields, then sections A and B, one block per past
        ' visit, and footer section C, always in that order. lastRiga is shared by reference
        ' through every builder, so row numbers keep climbing across sections.
        Dim ret As Integer
        Dim head() As String
        Dim lastRiga As Integer = 0
        Dim numGruppo As Integer = 0, test As Integer

        Dim elencoVisite As List(Of Integer)
        Dim codVisita As Integer

        elencoVisite = New List(Of Integer)
        Try
            ' The heading is built like the old folder's, but with the new-folder print type and
            ' its own vocabulary key for the title.
            head = GetIntestazione(TipoStampa.lav_cartellaSanitariaNew)

            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.get_VociLingua(5334, "Cartella Sanitaria e di Rischio"), 50)
            actStampa.testo(20) = Left(head(0), 100)
            actStampa.testo(21) = Left(head(1), 100)
            actStampa.testo(22) = Left(head(2), 100)
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            ' tabella A = dati azienda e lav   scarta la riga successiva
            test = riempiTab_CartellaNEW_Righe_A(actStampa, lastRiga, numGruppo, codiceLav)
            If test <= 0 Then Return test
            ' The group number rises after each section, so with two visits A is group 0, B group
            ' 1, the visits groups 2 and 3, and C group 4.
            numGruppo += 1

            ' tabella B = ultima visita del lav
            test = riempiTab_CartellaNEW_Righe_B(actStampa, lastRiga, numGruppo, codiceLav)
            If test <= 0 Then Return test
            numGruppo += 1

            ' elenco visite storiche del lav
            ' elenco delle visite
            elencoVisite = archivioDB.GetElencoCodici("ElencoVisiteLavoratore", codiceLav, #1/1/1900#, DataMinimaVisite81(), "", False)
            For Each codVisita In elencoVisite
                test = riempiTab_Visita_Righe(actStampa, lastRiga, numGruppo, codVisita, False, "NEW")
                If test <= 0 Then Return test
                numGruppo += 1
            Next

            ' footer 
            test = riempiTab_CartellaNEW_Righe_C(actStampa, lastRiga, numGruppo, codiceLav)
            If test <= 0 Then Return test
            numGruppo += 1

            ' ret becomes 1 only when every section has returned a positive value.
            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try

        Return ret
    End Function
#End Region


End Module
