Partial Class Lavoratore
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButtonAttivi_7 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridElenco_8 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonApri_8 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_8 As System.Windows.Forms.Button
    Friend WithEvents ButtonCerca_8 As System.Windows.Forms.Button
    Friend WithEvents TextBoxCerca_8 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonTutti_8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi_8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAttivi_8 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridElenco_9 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonApri_9 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_9 As System.Windows.Forms.Button
    Friend WithEvents ButtonCerca_9 As System.Windows.Forms.Button
    Friend WithEvents TextBoxCerca_9 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonTutti_9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi_9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAttivi_9 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridElenco_10 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonApri_10 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_10 As System.Windows.Forms.Button
    Friend WithEvents ButtonCerca_10 As System.Windows.Forms.Button
    Friend WithEvents TextBoxCerca_10 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonTutti_10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi_10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAttivi_10 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridElenco_11 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonApri_11 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_11 As System.Windows.Forms.Button
    Friend WithEvents ButtonCerca_11 As System.Windows.Forms.Button
    Friend WithEvents TextBoxCerca_11 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonTutti_11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi_11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAttivi_11 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridElenco_12 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonApri_12 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd_12 As System.Windows.Forms.Button
    Friend WithEvents ButtonCerca_12 As System.Windows.Forms.Button
    Friend WithEvents TextBoxCerca_12 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonTutti_12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRimossi_12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAttivi_12 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxDataNascita As System.Windows.Forms.TextBox
    Friend WithEvents LabelDataNascita As System.Windows.Forms.Label
End Class
