''' <summary>
''' Chart window. tipoGrafico "zoomAudiometria" draws the audiogram of exam codiceAudiometria:
''' hearing threshold (dB) per frequency, air and bone conduction, right (OD) and left (OS) ear.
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

  Private Sub Grafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      If tipoGrafico = "zoomAudiometria" Then DisegnaAudiometria()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub DisegnaAudiometria()
    Dim campo() As String = archivioDB.Table_LavEsami_Get(codiceAudiometria, False).elencoZoom(0).campo
    Dim area As New DataVisualization.Charting.ChartArea("Audiometria")

    Me.Text = systemDB.VociLingua(9999, "Audiometria")
    area.AxisX.Title = "Hz"
    area.AxisX.IsLogarithmic = True
    area.AxisX.Minimum = 100
    area.AxisX.Maximum = 10000
    area.AxisY.Title = "dB"
    area.AxisY.IsReversed = True
    area.AxisY.Minimum = -10
    area.AxisY.Maximum = 120
    Chart1.ChartAreas.Add(area)
    Chart1.Legends.Add(New DataVisualization.Charting.Legend())
    AggiungiSerie(systemDB.VociLingua(9999, "Via Aerea") & " OD", campo, _campiAereaOD, Color.Red, DataVisualization.Charting.ChartDashStyle.Solid)
    AggiungiSerie(systemDB.VociLingua(9999, "Via Aerea") & " OS", campo, _campiAereaOS, Color.Blue, DataVisualization.Charting.ChartDashStyle.Solid)
    AggiungiSerie(systemDB.VociLingua(9999, "Via Ossea") & " OD", campo, _campiOsseaOD, Color.Red, DataVisualization.Charting.ChartDashStyle.Dash)
    AggiungiSerie(systemDB.VociLingua(9999, "Via Ossea") & " OS", campo, _campiOsseaOS, Color.Blue, DataVisualization.Charting.ChartDashStyle.Dash)
  End Sub

  ''' <summary>
  ''' One line per ear and conduction; frequencies without a numeric value are left out.
  ''' </summary>
  Private Sub AggiungiSerie(ByVal nome As String, ByVal campo() As String, ByVal indici() As Integer, ByVal colore As Color, ByVal tratto As DataVisualization.Charting.ChartDashStyle)
    Dim serie As New DataVisualization.Charting.Series(nome)
    serie.ChartType = DataVisualization.Charting.SeriesChartType.Line
    serie.ChartArea = "Audiometria"
    serie.Color = colore
    serie.BorderDashStyle = tratto
    serie.MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
    For i As Integer = 0 To _frequenze.Length - 1
      If indici(i) < campo.Length AndAlso IsNumeric(campo(indici(i))) Then serie.Points.AddXY(_frequenze(i), CDbl(campo(indici(i))))
    Next
    Chart1.Series.Add(serie)
  End Sub

End Class
