''' <summary>
''' Finestra con nome, versione e copyright del programma; stato 3 = crediti (menu Aiuto).
''' </summary>
Public Class SplashScreen

    Public stato As Integer = 0

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With My.Application.Info
                Me.Text = .Title
                LabelTitolo.Text = .ProductName
                LabelInfo.Text = systemDB.get_VociLingua(9999, "Versione") & " " & .Version.ToString & vbCrLf & .Copyright & vbCrLf & .CompanyName
            End With
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
