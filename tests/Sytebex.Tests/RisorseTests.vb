''' <summary>
''' Risorse del programma (.resx dei form e My.Resources): ogni form si crea con le sue immagini e icone, i semafori si caricano.
''' Serve un display (DISPLAY, Xvfb).
''' </summary>
Public Class RisorseTests

  <Fact>
  Sub OgniFormSiCrea()
    Dim tipoForm As Type = Type.GetType("System.Windows.Forms.Form, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089", True)
    Dim forms = GetType(Global.Sytebex.My.Resources.Resources).Assembly.GetTypes().Where(Function(t) t.IsSubclassOf(tipoForm)).ToList()
    Dim errori As New List(Of String)
    For Each t In forms
      Try
        CType(Activator.CreateInstance(t), IDisposable).Dispose()
      Catch ex As Exception
        errori.Add(t.Name & ": " & ex.GetBaseException().Message)
      End Try
    Next
    Assert.NotEmpty(forms)
    Assert.Empty(errori)
  End Sub

  <Fact>
  Sub SemaforiSiCaricano()
    Assert.Equal(System.Drawing.Color.Gray.ToArgb, Global.Sytebex.My.Resources.neutro.GetPixel(8, 8).ToArgb)
    Assert.Equal(System.Drawing.Color.Green.ToArgb, Global.Sytebex.My.Resources.verde.GetPixel(8, 8).ToArgb)
    Assert.Equal(System.Drawing.Color.Orange.ToArgb, Global.Sytebex.My.Resources.arancione.GetPixel(8, 8).ToArgb)
    Assert.Equal(System.Drawing.Color.Red.ToArgb, Global.Sytebex.My.Resources.rosso.GetPixel(8, 8).ToArgb)
  End Sub

End Class
