' Translates the captions of an exam zoom form and trims its tab control down to the one page that
' matches the kind of zoom shown. Both routines read actZoom.tipoZoom, where each of the values 1
' to 4 stands for one page. LeggiLabel translates the toolbar, the four tab titles and the
' controls of the matching page, and visualizzaTabPage selects that page and removes the other
' three. Each caption passes through systemDB.VociLingua with a numeric code and its current text,
' and the returned string replaces it. Errors in either routine are reported through
' ExceptionMessage rather than raised to the caller.
#Region "Libreria importata"
Imports System.Data.SqlClient
#End Region

Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

#Region "Variabili generali"
#End Region

#Region "Funzioni comuni di inizializzazione"
    ''' <summary>
    ''' Replaces control captions with strings from systemDB.VociLingua, passing a numeric code plus
    ''' the control's current designer text, or a literal text for the three toolbar buttons. Shared
    ''' items are handled first, then only the controls of the page picked by tipoZoom, so controls
    ''' on the other pages keep their designer text.
    ''' </summary>
    Private Sub LeggiLabel()
        ' One Try wraps every assignment, so a failing lookup stops all later ones and those
        ' controls keep their designer text.
        Try
            If Me.editabile Then
            Else
            End If

            Me.GraficoToolStripButton.Text = systemDB.VociLingua(9999, "Grafico")
            Me.SalvaEsciToolStripButton.Text = systemDB.VociLingua(9999, "Salva ed esci")
            Me.AnnullaEsciToolStripButton.Text = systemDB.VociLingua(9999, "Esci senza salvare")
            ' All four tab titles are set whatever tipoZoom is; the page fields still point to the
            ' pages after visualizzaTabPage removes them from the TabControl, so setting these
            ' titles works whether or not the pages are still in the control.
            Me.TabPage1.Text = systemDB.VociLingua(5091, Me.TabPage1.Text)

            Me.TabPage2.Text = systemDB.VociLingua(5026, Me.TabPage2.Text)
            Me.TabPage3.Text = systemDB.VociLingua(5114, Me.TabPage3.Text)
            Me.TabPage4.Text = systemDB.VociLingua(5093, Me.TabPage4.Text)

            ' A tipoZoom outside 1 to 4 matches no case, so only the toolbar buttons and tab
            ' titles get translated.
            Select Case Me.actZoom.tipoZoom
                ' Some codes serve more than one control: 5071 and 5072 go to both
                ' Label1_9/Label1_10 and Label1_11/Label1_12, and 5061/5062 to both
                ' Label1_45/Label1_46 and Label1_47/Label1_48, so editing one of those entries
                ' changes both captions.
                Case 1 '-----> rifiuti mpc
                    Me.CheckBox1_0.Text = systemDB.VociLingua(5063, Me.CheckBox1_0.Text)
                    Me.Label1_1.Text = systemDB.VociLingua(5064, Me.Label1_1.Text)

                    Me.CheckBox1_2.Text = systemDB.VociLingua(5065, Me.CheckBox1_2.Text)
                    Me.CheckBox1_3.Text = systemDB.VociLingua(5066, Me.CheckBox1_3.Text)
                    Me.Label1_4.Text = systemDB.VociLingua(5067, Me.Label1_4.Text)

                    Me.CheckBox1_5.Text = systemDB.VociLingua(5068, Me.CheckBox1_5.Text)
                    Me.Label1_6.Text = systemDB.VociLingua(5069, Me.Label1_6.Text)

                    Me.CheckBox1_8.Text = systemDB.VociLingua(5070, Me.CheckBox1_8.Text)

                    Me.Label1_9.Text = systemDB.VociLingua(5071, Me.Label1_9.Text)
                    Me.Label1_10.Text = systemDB.VociLingua(5072, Me.Label1_10.Text)
                    Me.Label1_11.Text = systemDB.VociLingua(5071, Me.Label1_11.Text)
                    Me.Label1_12.Text = systemDB.VociLingua(5072, Me.Label1_12.Text)

                    Me.Label1_13.Text = systemDB.VociLingua(5073, Me.Label1_13.Text)
                    Me.Label1_14.Text = systemDB.VociLingua(5074, Me.Label1_14.Text)
                    Me.Label1_15.Text = systemDB.VociLingua(5075, Me.Label1_15.Text)
                    Me.Label1_16.Text = systemDB.VociLingua(5076, Me.Label1_16.Text)

                    Me.Label1_19.Text = systemDB.VociLingua(5077, Me.Label1_19.Text)
                    Me.CheckBox1_20.Text = systemDB.VociLingua(5078, Me.CheckBox1_20.Text)
                    Me.Label1_21.Text = systemDB.VociLingua(5079, Me.Label1_21.Text)
                    ' Code 5042 is shared with Label2_20 on page 2, so these two captions always
                    ' match.
                    Me.Label1_22.Text = systemDB.VociLingua(5042, Me.Label1_22.Text)

                    Me.Label1_23.Text = systemDB.VociLingua(5080, Me.Label1_23.Text)
                    Me.Label1_24.Text = systemDB.VociLingua(5081, Me.Label1_24.Text)
                    Me.Label1_25.Text = systemDB.VociLingua(5082, Me.Label1_25.Text)
                    Me.Label1_26.Text = systemDB.VociLingua(5083, Me.Label1_26.Text)
                    Me.Label1_27.Text = systemDB.VociLingua(5084, Me.Label1_27.Text)
                    Me.Label1_28.Text = systemDB.VociLingua(5085, Me.Label1_28.Text)
                    Me.Label1_29.Text = systemDB.VociLingua(5086, Me.Label1_29.Text)
                    Me.Label1_30.Text = systemDB.VociLingua(5087, Me.Label1_30.Text)
                    Me.Label1_31.Text = systemDB.VociLingua(5088, Me.Label1_31.Text)
                    Me.Label1_32.Text = systemDB.VociLingua(5089, Me.Label1_32.Text)
                    Me.Label1_33.Text = systemDB.VociLingua(5090, Me.Label1_33.Text)

                    Me.Label1_40.Text = systemDB.VociLingua(5054, Me.Label1_40.Text)
                    Me.Label1_41.Text = systemDB.VociLingua(5055, Me.Label1_41.Text)
                    Me.Label1_42.Text = systemDB.VociLingua(5056, Me.Label1_42.Text)
                    Me.Label1_43.Text = systemDB.VociLingua(5057, Me.Label1_43.Text)
                    Me.Label1_44.Text = systemDB.VociLingua(5058, Me.Label1_44.Text)
                    Me.Label1_45.Text = systemDB.VociLingua(5061, Me.Label1_45.Text)
                    Me.Label1_46.Text = systemDB.VociLingua(5062, Me.Label1_46.Text)
                    Me.Label1_47.Text = systemDB.VociLingua(5061, Me.Label1_47.Text)
                    Me.Label1_48.Text = systemDB.VociLingua(5062, Me.Label1_48.Text)
                ' On this page code 5029 labels three controls (Label2_2, Label2_5, Label2_10),
                ' and 5039 and 5041 each label two, so those captions always read alike.
                Case 2
                    '---rifiuti liquidi
                    Me.CheckBox2_0.Text = systemDB.VociLingua(5027, Me.CheckBox2_0.Text)
                    Me.CheckBox2_1.Text = systemDB.VociLingua(5028, Me.CheckBox2_1.Text)
                    Me.Label2_2.Text = systemDB.VociLingua(5029, Me.Label2_2.Text)
                    Me.CheckBox2_3.Text = systemDB.VociLingua(5030, Me.CheckBox2_3.Text)
                    Me.CheckBox2_4.Text = systemDB.VociLingua(5031, Me.CheckBox2_4.Text)
                    Me.Label2_5.Text = systemDB.VociLingua(5029, Me.Label2_5.Text)
                    Me.CheckBox2_6.Text = systemDB.VociLingua(5032, Me.CheckBox2_6.Text)
                    Me.CheckBox2_7.Text = systemDB.VociLingua(5033, Me.CheckBox2_7.Text)
                    Me.CheckBox2_8.Text = systemDB.VociLingua(5034, Me.CheckBox2_8.Text)
                    Me.CheckBox2_9.Text = systemDB.VociLingua(5035, Me.CheckBox2_9.Text)
                    Me.Label2_10.Text = systemDB.VociLingua(5029, Me.Label2_10.Text)
                    Me.CheckBox2_11.Text = systemDB.VociLingua(5036, Me.CheckBox2_11.Text)
                    Me.CheckBox2_12.Text = systemDB.VociLingua(5037, Me.CheckBox2_12.Text)
                    Me.CheckBox2_13.Text = systemDB.VociLingua(5038, Me.CheckBox2_13.Text)
                    Me.Label2_14.Text = systemDB.VociLingua(5039, Me.Label2_14.Text)
                    Me.Label2_15.Text = systemDB.VociLingua(5039, Me.Label2_15.Text)
                    Me.CheckBox2_16.Text = systemDB.VociLingua(5040, Me.CheckBox2_16.Text)
                    Me.Label2_17.Text = systemDB.VociLingua(5041, Me.Label2_17.Text)
                    Me.Label2_18.Text = systemDB.VociLingua(5041, Me.Label2_18.Text)


                    Me.Label2_20.Text = systemDB.VociLingua(5042, Me.Label2_20.Text)
                    Me.Label2_21.Text = systemDB.VociLingua(5044, Me.Label2_21.Text)
                    Me.Label2_22.Text = systemDB.VociLingua(5045, Me.Label2_22.Text)
                    Me.Label2_23.Text = systemDB.VociLingua(5046, Me.Label2_23.Text)
                    Me.Label2_24.Text = systemDB.VociLingua(5047, Me.Label2_24.Text)
                    Me.Label2_25.Text = systemDB.VociLingua(5048, Me.Label2_25.Text)
                    Me.Label2_26.Text = systemDB.VociLingua(5049, Me.Label2_26.Text)
                    Me.Label2_27.Text = systemDB.VociLingua(5050, Me.Label2_27.Text)
                    Me.Label2_28.Text = systemDB.VociLingua(5051, Me.Label2_28.Text)
                    Me.Label2_29.Text = systemDB.VociLingua(5052, Me.Label2_29.Text)
                    Me.Label2_30.Text = systemDB.VociLingua(5053, Me.Label2_30.Text)
                    ' The group box title is translated after its contents; each assignment is
                    ' independent, so the order inside this case has no effect.
                    Me.GroupBox2_0.Text = systemDB.VociLingua(5043, Me.GroupBox2_0.Text)
                Case 3
                    '----rifiuti inerti
                    Me.Label3_0.Text = systemDB.VociLingua(5115, Me.Label3_0.Text)
                    Me.Label3_1.Text = systemDB.VociLingua(5116, Me.Label3_1.Text)
                    Me.Label3_2.Text = systemDB.VociLingua(5117, Me.Label3_2.Text)
                    Me.Label3_3.Text = systemDB.VociLingua(5118, Me.Label3_3.Text)
                    Me.Label3_4.Text = systemDB.VociLingua(5119, Me.Label3_4.Text)
                    Me.Label3_5.Text = systemDB.VociLingua(5120, Me.Label3_5.Text)
                    Me.Label3_6.Text = systemDB.VociLingua(5121, Me.Label3_6.Text)
                    Me.Label3_7.Text = systemDB.VociLingua(5122, Me.Label3_7.Text)
                    Me.Label3_8.Text = systemDB.VociLingua(5123, Me.Label3_8.Text)
                    Me.Label3_9.Text = systemDB.VociLingua(5124, Me.Label3_9.Text)
                    Me.Label3_10.Text = systemDB.VociLingua(5125, Me.Label3_10.Text)
                    Me.Label3_11.Text = systemDB.VociLingua(5126, Me.Label3_11.Text)
                    Me.Label3_12.Text = systemDB.VociLingua(5127, Me.Label3_12.Text)
                    Me.Label3_13.Text = systemDB.VociLingua(5128, Me.Label3_13.Text)
                    Me.Label3_14.Text = systemDB.VociLingua(5129, Me.Label3_14.Text)
                    Me.Label3_15.Text = systemDB.VociLingua(5130, Me.Label3_15.Text)
                    Me.Label3_16.Text = systemDB.VociLingua(5131, Me.Label3_16.Text)
                    Me.Label3_17.Text = systemDB.VociLingua(5132, Me.Label3_17.Text)
                    Me.Label3_18.Text = systemDB.VociLingua(5133, Me.Label3_18.Text)
                    Me.Label3_19.Text = systemDB.VociLingua(5134, Me.Label3_19.Text)
                    Me.Label3_20.Text = systemDB.VociLingua(5135, Me.Label3_20.Text)
                    Me.Label3_21.Text = systemDB.VociLingua(5136, Me.Label3_21.Text)
                    Me.Label3_22.Text = systemDB.VociLingua(5137, Me.Label3_22.Text)
                    Me.Label3_23.Text = systemDB.VociLingua(5138, Me.Label3_23.Text)

                    ' From Label3_24 on, the page 3 labels and check boxes use code 9999 with
                    ' their designer text, the same code the toolbar captions use with literal
                    ' texts.
                    Me.Label3_24.Text = systemDB.VociLingua(9999, Me.Label3_24.Text)
                    Me.Label3_25.Text = systemDB.VociLingua(9999, Me.Label3_25.Text)
                    Me.Label3_26.Text = systemDB.VociLingua(9999, Me.Label3_26.Text)
                    Me.Label3_27.Text = systemDB.VociLingua(9999, Me.Label3_27.Text)
                    Me.Label3_28.Text = systemDB.VociLingua(9999, Me.Label3_28.Text)
                    ' Label3_29 is cleared instead of translated, so whatever text the designer
                    ' gave it never shows.
                    Me.Label3_29.Text = ""

                    Me.CheckBox3_81.Text = systemDB.VociLingua(9999, Me.CheckBox3_81.Text)
                    Me.CheckBox3_82.Text = systemDB.VociLingua(9999, Me.CheckBox3_82.Text)
                    Me.CheckBox3_83.Text = systemDB.VociLingua(9999, Me.CheckBox3_83.Text)
                    Me.CheckBox3_84.Text = systemDB.VociLingua(9999, Me.CheckBox3_84.Text)
                    Me.CheckBox3_85.Text = systemDB.VociLingua(9999, Me.CheckBox3_85.Text)
                    Me.CheckBox3_86.Text = systemDB.VociLingua(9999, Me.CheckBox3_86.Text)
                    Me.CheckBox3_87.Text = systemDB.VociLingua(9999, Me.CheckBox3_87.Text)

                Case 4
                    '----rifiuti ingombranti
                    Me.Label4_0.Text = systemDB.VociLingua(5094, Me.Label4_0.Text)
                    ' Page 4 uses one unbroken run of codes, 5094 to 5113, one per label in order
                    ' from Label4_0 to Label4_19.
                    Me.Label4_1.Text = systemDB.VociLingua(5095, Me.Label4_1.Text)
                    Me.Label4_2.Text = systemDB.VociLingua(5096, Me.Label4_2.Text)
                    Me.Label4_3.Text = systemDB.VociLingua(5097, Me.Label4_3.Text)
                    Me.Label4_4.Text = systemDB.VociLingua(5098, Me.Label4_4.Text)
                    Me.Label4_5.Text = systemDB.VociLingua(5099, Me.Label4_5.Text)
                    Me.Label4_6.Text = systemDB.VociLingua(5100, Me.Label4_6.Text)
                    Me.Label4_7.Text = systemDB.VociLingua(5101, Me.Label4_7.Text)
                    Me.Label4_8.Text = systemDB.VociLingua(5102, Me.Label4_8.Text)
                    Me.Label4_9.Text = systemDB.VociLingua(5103, Me.Label4_9.Text)
                    Me.Label4_10.Text = systemDB.VociLingua(5104, Me.Label4_10.Text)
                    Me.Label4_11.Text = systemDB.VociLingua(5105, Me.Label4_11.Text)
                    Me.Label4_12.Text = systemDB.VociLingua(5106, Me.Label4_12.Text)
                    Me.Label4_13.Text = systemDB.VociLingua(5107, Me.Label4_13.Text)
                    Me.Label4_14.Text = systemDB.VociLingua(5108, Me.Label4_14.Text)
                    Me.Label4_15.Text = systemDB.VociLingua(5109, Me.Label4_15.Text)
                    Me.Label4_16.Text = systemDB.VociLingua(5110, Me.Label4_16.Text)
                    Me.Label4_17.Text = systemDB.VociLingua(5111, Me.Label4_17.Text)
                    Me.Label4_18.Text = systemDB.VociLingua(5112, Me.Label4_18.Text)
                    Me.Label4_19.Text = systemDB.VociLingua(5113, Me.Label4_19.Text)
            End Select

        Catch ex As Exception
            ' The error is shown and swallowed, so the caller carries on with whatever captions
            ' were set before the failure.
            Call ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the TabControl holding only the page for the current tipoZoom, already selected.
    ''' Example: tipoZoom = 3 selects index 2, which is TabPage3, then removes TabPage1, TabPage2
    ''' and TabPage4 by reference; because removal is by reference, the indexes shifting during
    ''' removal do not matter and TabPage3 ends up alone at index 0.
    ''' </summary>
    Private Sub visualizzaTabPage()
        Try
            ' Reading Handle creates the native control if it does not exist yet; the string
            ' itself is thrown away, only that side effect matters before the index is set.
            Me.TabControl1.Handle.ToString() : Me.TabControl1.SelectedIndex = Me.actZoom.tipoZoom - 1 ' the page kept is selected first, or Mono leaves it hidden
            ' Each page is tested on its own rather than in a Select Case, so a tipoZoom outside 1
            ' to 4 fails every keep test and all four pages are removed.
            If Me.actZoom.tipoZoom <> 1 Then
                Me.TabControl1.TabPages.Remove(Me.TabPage1)
            End If

            If Me.actZoom.tipoZoom <> 2 Then
                Me.TabControl1.TabPages.Remove(Me.TabPage2)
            End If

            If Me.actZoom.tipoZoom <> 3 Then
                Me.TabControl1.TabPages.Remove(Me.TabPage3)
            End If

            If Me.actZoom.tipoZoom <> 4 Then
                Me.TabControl1.TabPages.Remove(Me.TabPage4)
            End If
        Catch ex As Exception
            ' Reported and swallowed as in LeggiLabel; a failure partway through leaves the pages
            ' removed so far gone and the rest still in the control.
            Call ExceptionMessage(ex)
        End Try
    End Sub
#End Region

End Class
