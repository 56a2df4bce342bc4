Imports System.Windows.Forms

''' <summary>
''' Il timer dei test che aprono form: a ogni scatto risponde alle finestre modali (messaggi, domande, dialoghi).
''' Ognuna va prima a risposta, se c'è, che ritorna True se l'ha trattata; le altre sono annotate in testi (il messaggio
''' di MsgBox, o il titolo) e chiuse con esito. Serve un display (Xvfb).
''' </summary>
Public Class RispostaModali
  Inherits Timer

  Private ReadOnly _testi As List(Of String)
  Private ReadOnly _risposta As Func(Of Form, Boolean)
  Private ReadOnly _esito As DialogResult

  Sub New(Optional testi As List(Of String) = Nothing, Optional risposta As Func(Of Form, Boolean) = Nothing, Optional esito As DialogResult = DialogResult.OK)
    Interval = 50
    _testi = If(testi, New List(Of String))
    _risposta = risposta
    _esito = esito
  End Sub

  Protected Overrides Sub OnTick(e As EventArgs)
    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
      If _risposta IsNot Nothing AndAlso _risposta(f) Then Continue For
      ' il testo di MsgBox (Mono lo disegna, non è in un controllo)
      Dim testo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
      _testi.Add(If(testo Is Nothing, f.Text, CStr(testo.GetValue(f))))
      f.DialogResult = _esito
    Next
    MyBase.OnTick(e)
  End Sub

  '''<summary>I controlli di tipo T dentro c, a ogni livello</summary>
  Shared Function Controlli(Of T As Control)(c As Control) As List(Of T)
    Dim l As New List(Of T)
    For Each x As Control In c.Controls
      If TypeOf x Is T Then l.Add(CType(x, T))
      l.AddRange(Controlli(Of T)(x))
    Next
    Return l
  End Function

  '''<summary>Solleva l'evento di c col suo metodo protetto On&lt;evento&gt;: passa dagli Handles del form</summary>
  Shared Sub Evento(c As Control, evento As String, e As EventArgs)
    GetType(Control).GetMethod("On" & evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
  End Sub

End Class
