Imports GestioneDB
Imports System.Windows.Forms
Imports Utility
Imports System.Drawing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Ditta
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuUtil_Prestazioni_Fatturabili As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Sopralluoghi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Allegato_3b As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi_Infortuni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi_AccertRichiesti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Elenchi_AnamLav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxCodClass As System.Windows.Forms.TextBox
    Friend WithEvents LabelCodClass As System.Windows.Forms.Label
    Friend WithEvents ButtonS_SendMail As System.Windows.Forms.Button
    Friend WithEvents TextBoxS_Email As System.Windows.Forms.TextBox
    Friend WithEvents LabelS_Email As System.Windows.Forms.Label
    Friend WithEvents ButtonUL_SendMail As System.Windows.Forms.Button
    Friend WithEvents TextBoxUL_Email As System.Windows.Forms.TextBox
    Friend WithEvents LabelUL_Email As System.Windows.Forms.Label
    Friend WithEvents TextBoxUL_CodiceDest As System.Windows.Forms.TextBox
    Friend WithEvents LabelUL_CodiceDest As System.Windows.Forms.Label
    Friend WithEvents ButtonUL_SendMailPEC As System.Windows.Forms.Button
    Friend WithEvents TextBoxUL_PEC As System.Windows.Forms.TextBox
    Friend WithEvents LabelUL_PEC As System.Windows.Forms.Label
    Friend WithEvents mnuStampe_ElencoMansioni As System.Windows.Forms.ToolStripMenuItem

    'VARIABILI DI FORM --------------------------------------------------------------------------------------

#Region "Variabili"

    'Semaforo, indica se il contenuto del Form è editabile ("aperto") oppure è
    'teoricamente solo consultabile. In questo caso, i controlli in "recordGruppo.panel"
    'sono disabilitati
    'semaforo, indica che il valore di un qualsiasi controllo e variato dall'ultimo salvataggio su DB

#End Region
End Class
