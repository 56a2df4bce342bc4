''' <summary>
''' Anteprima di stampa: finestra MDI figlia di MainMenu; eseguiStampa passa al suo ReportViewer il report e la formula.
''' </summary>
Public Class Stampe

End Class
