Partial Class Ditta
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxVisitePeriodo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelVisite_Periodo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerVisiteInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelVisite_Inizio As System.Windows.Forms.Label
    Friend WithEvents CheckBoxVisite_Complete As System.Windows.Forms.CheckBox
    Friend WithEvents MaskedTextBoxDatoreLav_NatoIl As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonLookupLavorazione As System.Windows.Forms.Button
    Friend WithEvents ButtonLookupUL_Comune As System.Windows.Forms.Button
    Friend WithEvents ButtonLookupS_Comune As System.Windows.Forms.Button
    Friend WithEvents TextBoxCicloProd As System.Windows.Forms.TextBox
    Friend WithEvents LabelCicloProd As System.Windows.Forms.Label
    Friend WithEvents TabStampe As System.Windows.Forms.TabPage
    Friend WithEvents DataGridElenco_6 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonStampeDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonStampePrint As System.Windows.Forms.Button
    Friend WithEvents ButtonSendMail As System.Windows.Forms.Button
    Friend WithEvents TextBoxUL_Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents LabelUL_Descrizione As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxMed_DataNasc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxMed_LuogoNasc As System.Windows.Forms.TextBox
    Friend WithEvents LabelMed_LuogoNasc As System.Windows.Forms.Label
    Friend WithEvents LabelMed_DataNasc As System.Windows.Forms.Label
    Friend WithEvents mnuStampe_Certificato As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_DOSP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_UltimaVisita As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_CartellaNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_CartellaOld As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonPrint_4 As System.Windows.Forms.Button
    Friend WithEvents mnuStampe_ElencoGiudizi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Progr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Allegati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_Relazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStampe_RegEsposti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_RegEsposti_StampaElenco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_RegEsposti_StampaRegistro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampe_RegEsposti_StampaRichiestaAnnotazioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Giudizi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Visite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Esami As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUtil_Prestazioni_Vaccinazioni As System.Windows.Forms.ToolStripMenuItem
End Class
