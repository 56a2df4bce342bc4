' Cuts the form's tab control down to at most the one page whose number equals actEsame.codEsame,
' selecting it before removing the others.
Partial Public Class L_VisitaEsame
    Inherits System.Windows.Forms.Form

    Private Sub visualizzaTabPage()
        Try
            ' Reading Handle makes WinForms create the tab control's native handle before
            ' SelectedIndex is set; the 1-based code becomes a 0-based index, so codEsame 5
            ' selects index 4.
            Me.TabControl1.Handle.ToString() : Me.TabControl1.SelectedIndex = actEsame.codEsame - 1 ' the page kept is selected first, or Mono leaves it hidden
            ' Each check removes its page unless its number matches, so codEsame 3 removes pages
            ' 1, 2 and 4 through 23 and keeps TabPage3.
            If actEsame.codEsame <> 1 Then Me.TabControl1.TabPages.Remove(Me.TabPage1)
            If actEsame.codEsame <> 2 Then Me.TabControl1.TabPages.Remove(Me.TabPage2)
            If actEsame.codEsame <> 3 Then Me.TabControl1.TabPages.Remove(Me.TabPage3)
            If actEsame.codEsame <> 4 Then Me.TabControl1.TabPages.Remove(Me.TabPage4)
            If actEsame.codEsame <> 5 Then Me.TabControl1.TabPages.Remove(Me.TabPage5)
            If actEsame.codEsame <> 6 Then Me.TabControl1.TabPages.Remove(Me.TabPage6)
            If actEsame.codEsame <> 7 Then Me.TabControl1.TabPages.Remove(Me.TabPage7)
            If actEsame.codEsame <> 8 Then Me.TabControl1.TabPages.Remove(Me.TabPage8)
            If actEsame.codEsame <> 9 Then Me.TabControl1.TabPages.Remove(Me.TabPage9)
            If actEsame.codEsame <> 10 Then Me.TabControl1.TabPages.Remove(Me.TabPage10)
            If actEsame.codEsame <> 11 Then Me.TabControl1.TabPages.Remove(Me.TabPage11)
            If actEsame.codEsame <> 12 Then Me.TabControl1.TabPages.Remove(Me.TabPage12)
            If actEsame.codEsame <> 13 Then Me.TabControl1.TabPages.Remove(Me.TabPage13)
            If actEsame.codEsame <> 14 Then Me.TabControl1.TabPages.Remove(Me.TabPage14)
            If actEsame.codEsame <> 15 Then Me.TabControl1.TabPages.Remove(Me.TabPage15)
            If actEsame.codEsame <> 16 Then Me.TabControl1.TabPages.Remove(Me.TabPage16)
            If actEsame.codEsame <> 17 Then Me.TabControl1.TabPages.Remove(Me.TabPage17)
            If actEsame.codEsame <> 18 Then Me.TabControl1.TabPages.Remove(Me.TabPage18)
            If actEsame.codEsame <> 19 Then Me.TabControl1.TabPages.Remove(Me.TabPage19)
            If actEsame.codEsame <> 20 Then Me.TabControl1.TabPages.Remove(Me.TabPage20)
            If actEsame.codEsame <> 21 Then Me.TabControl1.TabPages.Remove(Me.TabPage21)
            If actEsame.codEsame <> 22 Then Me.TabControl1.TabPages.Remove(Me.TabPage22)
            ' With codEsame outside 1 to 23, every page from TabPage1 to TabPage23 has been
            ' removed by this point.
            If actEsame.codEsame <> 23 Then Me.TabControl1.TabPages.Remove(Me.TabPage23)

        Catch ex As Exception
            ' Failures are reported and not rethrown, so pages removed before the error stay
            ' removed.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

End Class
