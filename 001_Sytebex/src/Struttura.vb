''' <summary>
''' Company hierarchy of the archive (companies, their departments, groups and workers) as a tree,
''' read level by level with DbArchivio.GetGerarchia. Double-click or Enter opens the record.
''' </summary>
Public Class Struttura

  Private Sub Struttura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ColoraForm(Me)
      Me.Text = systemDB.VociLingua(9999, "Struttura") & " - " & archivioDB.NomeArchivioSenzaPath
      ToolStripButtonAggiorna.Text = systemDB.get_VociLingua(5563, ToolStripButtonAggiorna.Text)
      ToolStripButtonApri.Text = systemDB.get_VociLingua(9999, ToolStripButtonApri.Text)
      Aggiorna()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Public Sub Aggiorna()
    TreeViewStruttura.Nodes.Clear()
    AggiungiFigli(TreeViewStruttura.Nodes, "D", 0)
  End Sub

  ''' <summary>
  ''' Adds the children of a company ("D") or group ("G"); code 0 gives the top companies.
  ''' Companies and groups get a placeholder child so that they can be expanded.
  ''' </summary>
  Private Sub AggiungiFigli(ByVal nodi As TreeNodeCollection, ByVal tipoPadre As String, ByVal codPadre As Integer)
    Dim nodo As TreeNode
    nodi.Clear()
    For Each campi As String() In archivioDB.GetGerarchia(tipoPadre, codPadre, True)
      nodo = nodi.Add(campi(3))
      nodo.Tag = campi
      If campi(0) <> "L" Then nodo.Nodes.Add("...")
    Next
  End Sub

  Private Sub TreeViewStruttura_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles TreeViewStruttura.BeforeExpand
    Dim campi As String() = CType(e.Node.Tag, String())
    Try
      ' Children are read when the node is first expanded.
      If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Tag Is Nothing Then AggiungiFigli(e.Node.Nodes, campi(0), CInt(campi(1)))
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub ToolStripButtonAggiorna_Click(sender As Object, e As EventArgs) Handles ToolStripButtonAggiorna.Click
    Aggiorna()
  End Sub

  Private Sub ToolStripButtonApri_Click(sender As Object, e As EventArgs) Handles ToolStripButtonApri.Click
    Dim campi As String()
    Try
      If TreeViewStruttura.SelectedNode Is Nothing OrElse TreeViewStruttura.SelectedNode.Tag Is Nothing Then Exit Sub
      campi = CType(TreeViewStruttura.SelectedNode.Tag, String())
      Select Case campi(0)
        Case "D" : ApriScheda("Ditta", CInt(campi(1)), 0, 0, "")
        Case "G" : ApriScheda("D_Gruppo", CInt(campi(1)), 0, 0, "")
        Case "L" : ApriScheda("Lavoratore", CInt(campi(1)), 0, 0, "")
      End Select
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub TreeViewStruttura_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewStruttura.NodeMouseDoubleClick
    TreeViewStruttura.SelectedNode = e.Node
    ToolStripButtonApri_Click(sender, e)
  End Sub

  Private Sub TreeViewStruttura_KeyDown(sender As Object, e As KeyEventArgs) Handles TreeViewStruttura.KeyDown
    If e.KeyCode = Keys.Enter Then ToolStripButtonApri_Click(sender, e)
  End Sub

End Class
