Imports System.Drawing.Drawing2D

''' <summary>
''' Chart window. tipoGrafico "zoomAudiometria" draws the audiogram of exam codiceAudiometria:
''' hearing threshold (dB) per frequency, air and bone conduction, right (OD) and left (OS) ear.
''' The values are read in Load and drawn with System.Drawing in Paint.
''' </summary>
Public Class Grafico

  Public tipoGrafico As String = ""
  Public codiceAudiometria As Integer = 0

  ' Frequencies of the audiometry grid and the campo index of each value (L_EsameZoom tab 1).
  Private ReadOnly _frequenze() As Integer = {125, 250, 500, 750, 1000, 1500, 2000, 3000, 4000, 6000, 8000}
  Private ReadOnly _campiAereaOD() As Integer = {23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33}
  Private ReadOnly _campiAereaOS() As Integer = {35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45}
  Private ReadOnly _campiOsseaOD() As Integer = {47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57}
  Private ReadOnly _campiOsseaOS() As Integer = {59, 60, 61, 62, 63, 64, 67, 68, 69, 70, 71}

  ' Campi dell'esame letti in Load; Nothing finché non c'è nulla da disegnare.
  Private _campo() As String = Nothing

  Private Sub Grafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      If tipoGrafico = "zoomAudiometria" Then
        _campo = archivioDB.Table_LavEsami_Get(codiceAudiometria, False).elencoZoom(0).campo
        Me.Text = systemDB.VociLingua(9999, "Audiometria")
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub Grafico_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
    If _campo IsNot Nothing Then DisegnaAudiometria(e.Graphics)
  End Sub

  ''' <summary>
  ''' Frequencies (Hz, logarithmic 100-10000) across, dB (-10 at the top, 120 at the bottom) down,
  ''' a legend under the chart.
  ''' </summary>
  Private Sub DisegnaAudiometria(ByVal g As Graphics)
    Dim area As New Rectangle(50, 20, ClientSize.Width - 70, ClientSize.Height - 90)

    g.Clear(Color.White)
    For Each f As Integer In _frequenze
      g.DrawLine(Pens.LightGray, AsseX(area, f), area.Top, AsseX(area, f), area.Bottom)
      g.DrawString(f.ToString, Font, Brushes.Black, AsseX(area, f) - 12, area.Bottom + 3)
    Next
    For db As Integer = -10 To 120 Step 10
      g.DrawLine(Pens.LightGray, area.Left, AsseY(area, db), area.Right, AsseY(area, db))
      g.DrawString(db.ToString, Font, Brushes.Black, 15, AsseY(area, db) - 7)
    Next
    g.DrawRectangle(Pens.Black, area)
    g.DrawString("Hz", Font, Brushes.Black, area.Right - 15, area.Bottom + 18)
    g.DrawString("dB", Font, Brushes.Black, 15, 2)
    DisegnaSerie(g, area, 0, systemDB.VociLingua(9999, "Via Aerea") & " OD", _campiAereaOD, Color.Red, DashStyle.Solid)
    DisegnaSerie(g, area, 1, systemDB.VociLingua(9999, "Via Aerea") & " OS", _campiAereaOS, Color.Blue, DashStyle.Solid)
    DisegnaSerie(g, area, 2, systemDB.VociLingua(9999, "Via Ossea") & " OD", _campiOsseaOD, Color.Red, DashStyle.Dash)
    DisegnaSerie(g, area, 3, systemDB.VociLingua(9999, "Via Ossea") & " OS", _campiOsseaOS, Color.Blue, DashStyle.Dash)
  End Sub

  ''' <summary>
  ''' One line with a dot per value for each ear and conduction, and its entry (number n) in the
  ''' legend; frequencies without a numeric value are left out.
  ''' </summary>
  Private Sub DisegnaSerie(ByVal g As Graphics, ByVal area As Rectangle, ByVal n As Integer, ByVal nome As String, ByVal indici() As Integer, ByVal colore As Color, ByVal tratto As DashStyle)
    Dim punti As New List(Of PointF)

    For i As Integer = 0 To _frequenze.Length - 1
      If indici(i) < _campo.Length AndAlso IsNumeric(_campo(indici(i))) Then punti.Add(New PointF(AsseX(area, _frequenze(i)), AsseY(area, CDbl(_campo(indici(i))))))
    Next
    Using penna As New Pen(colore, 2), pennello As New SolidBrush(colore)
      penna.DashStyle = tratto
      If punti.Count > 1 Then g.DrawLines(penna, punti.ToArray)
      For Each p As PointF In punti
        g.FillEllipse(pennello, p.X - 3, p.Y - 3, 6, 6)
      Next
      g.DrawLine(penna, area.Left + n * 140, area.Bottom + 45, area.Left + n * 140 + 20, area.Bottom + 45)
      g.DrawString(nome, Font, pennello, area.Left + n * 140 + 25, area.Bottom + 38)
    End Using
  End Sub

  Private Function AsseX(ByVal area As Rectangle, ByVal frequenza As Double) As Single
    Return CSng(area.Left + area.Width * Math.Log10(frequenza / 100) / 2)
  End Function

  Private Function AsseY(ByVal area As Rectangle, ByVal db As Double) As Single
    Return CSng(area.Top + area.Height * (db + 10) / 130)
  End Function

End Class
