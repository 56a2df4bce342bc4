<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDati
  Inherits System.Windows.Forms.Form

  'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Richiesto da Progettazione form
  Private components As System.ComponentModel.IContainer

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.LabelAnno = New System.Windows.Forms.Label()
    Me.ComboBoxAnno = New System.Windows.Forms.ComboBox()
    Me.LabelDataInizio = New System.Windows.Forms.Label()
    Me.DateTimePickerInizio = New System.Windows.Forms.DateTimePicker()
    Me.LabelDataFine = New System.Windows.Forms.Label()
    Me.DateTimePickerFine = New System.Windows.Forms.DateTimePicker()
    Me.LabelTesto = New System.Windows.Forms.Label()
    Me.TextBoxTesto = New System.Windows.Forms.TextBox()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.RadioButton2 = New System.Windows.Forms.RadioButton()
    Me.RadioButton3 = New System.Windows.Forms.RadioButton()
    Me.TextBoxRischio = New System.Windows.Forms.TextBox()
    Me.ButtonLookupRischio = New System.Windows.Forms.Button()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.CheckBox2 = New System.Windows.Forms.CheckBox()
    Me.CheckBox3 = New System.Windows.Forms.CheckBox()
    Me.CheckBox4 = New System.Windows.Forms.CheckBox()
    Me.CheckBox5 = New System.Windows.Forms.CheckBox()
    Me.CheckBox6 = New System.Windows.Forms.CheckBox()
    Me.CheckBox7 = New System.Windows.Forms.CheckBox()
    Me.CheckBox8 = New System.Windows.Forms.CheckBox()
    Me.CheckBox9 = New System.Windows.Forms.CheckBox()
    Me.ButtonOK = New System.Windows.Forms.Button()
    Me.ButtonAnnulla = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'LabelAnno
    '
    Me.LabelAnno.Location = New System.Drawing.Point(12, 12)
    Me.LabelAnno.AutoSize = True
    Me.LabelAnno.Text = "Anno"
    Me.LabelAnno.Name = "LabelAnno"
    '
    'ComboBoxAnno
    '
    Me.ComboBoxAnno.Location = New System.Drawing.Point(120, 9)
    Me.ComboBoxAnno.Size = New System.Drawing.Size(200, 21)
    Me.ComboBoxAnno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBoxAnno.Name = "ComboBoxAnno"
    '
    'LabelDataInizio
    '
    Me.LabelDataInizio.Location = New System.Drawing.Point(12, 12)
    Me.LabelDataInizio.AutoSize = True
    Me.LabelDataInizio.Text = "Dal"
    Me.LabelDataInizio.Name = "LabelDataInizio"
    '
    'DateTimePickerInizio
    '
    Me.DateTimePickerInizio.Location = New System.Drawing.Point(60, 9)
    Me.DateTimePickerInizio.Size = New System.Drawing.Size(110, 20)
    Me.DateTimePickerInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
    Me.DateTimePickerInizio.Name = "DateTimePickerInizio"
    '
    'LabelDataFine
    '
    Me.LabelDataFine.Location = New System.Drawing.Point(190, 12)
    Me.LabelDataFine.AutoSize = True
    Me.LabelDataFine.Text = "Al"
    Me.LabelDataFine.Name = "LabelDataFine"
    '
    'DateTimePickerFine
    '
    Me.DateTimePickerFine.Location = New System.Drawing.Point(230, 9)
    Me.DateTimePickerFine.Size = New System.Drawing.Size(110, 20)
    Me.DateTimePickerFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
    Me.DateTimePickerFine.Name = "DateTimePickerFine"
    '
    'LabelTesto
    '
    Me.LabelTesto.Location = New System.Drawing.Point(12, 12)
    Me.LabelTesto.AutoSize = True
    Me.LabelTesto.Text = "Descrizione"
    Me.LabelTesto.Name = "LabelTesto"
    '
    'TextBoxTesto
    '
    Me.TextBoxTesto.Location = New System.Drawing.Point(12, 30)
    Me.TextBoxTesto.Size = New System.Drawing.Size(390, 20)
    Me.TextBoxTesto.MaxLength = 50
    Me.TextBoxTesto.Name = "TextBoxTesto"
    '
    'RadioButton1
    '
    Me.RadioButton1.Location = New System.Drawing.Point(12, 12)
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Text = ""
    Me.RadioButton1.UseVisualStyleBackColor = True
    Me.RadioButton1.Name = "RadioButton1"
    '
    'RadioButton2
    '
    Me.RadioButton2.Location = New System.Drawing.Point(12, 36)
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Text = ""
    Me.RadioButton2.UseVisualStyleBackColor = True
    Me.RadioButton2.Name = "RadioButton2"
    '
    'RadioButton3
    '
    Me.RadioButton3.Location = New System.Drawing.Point(12, 60)
    Me.RadioButton3.AutoSize = True
    Me.RadioButton3.Text = ""
    Me.RadioButton3.UseVisualStyleBackColor = True
    Me.RadioButton3.Name = "RadioButton3"
    '
    'TextBoxRischio
    '
    Me.TextBoxRischio.Location = New System.Drawing.Point(140, 60)
    Me.TextBoxRischio.Size = New System.Drawing.Size(236, 20)
    Me.TextBoxRischio.MaxLength = 100
    Me.TextBoxRischio.Name = "TextBoxRischio"
    '
    'ButtonLookupRischio
    '
    Me.ButtonLookupRischio.Location = New System.Drawing.Point(380, 60)
    Me.ButtonLookupRischio.Size = New System.Drawing.Size(22, 20)
    Me.ButtonLookupRischio.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold)
    Me.ButtonLookupRischio.Text = ",,,"
    Me.ButtonLookupRischio.UseVisualStyleBackColor = True
    Me.ButtonLookupRischio.Name = "ButtonLookupRischio"
    '
    'CheckBox1
    '
    Me.CheckBox1.Location = New System.Drawing.Point(12, 40)
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Text = ""
    Me.CheckBox1.UseVisualStyleBackColor = True
    Me.CheckBox1.Name = "CheckBox1"
    '
    'CheckBox2
    '
    Me.CheckBox2.Location = New System.Drawing.Point(12, 62)
    Me.CheckBox2.AutoSize = True
    Me.CheckBox2.Text = ""
    Me.CheckBox2.UseVisualStyleBackColor = True
    Me.CheckBox2.Name = "CheckBox2"
    '
    'CheckBox3
    '
    Me.CheckBox3.Location = New System.Drawing.Point(12, 84)
    Me.CheckBox3.AutoSize = True
    Me.CheckBox3.Text = ""
    Me.CheckBox3.UseVisualStyleBackColor = True
    Me.CheckBox3.Name = "CheckBox3"
    '
    'CheckBox4
    '
    Me.CheckBox4.Location = New System.Drawing.Point(12, 106)
    Me.CheckBox4.AutoSize = True
    Me.CheckBox4.Text = ""
    Me.CheckBox4.UseVisualStyleBackColor = True
    Me.CheckBox4.Name = "CheckBox4"
    '
    'CheckBox5
    '
    Me.CheckBox5.Location = New System.Drawing.Point(12, 128)
    Me.CheckBox5.AutoSize = True
    Me.CheckBox5.Text = ""
    Me.CheckBox5.UseVisualStyleBackColor = True
    Me.CheckBox5.Name = "CheckBox5"
    '
    'CheckBox6
    '
    Me.CheckBox6.Location = New System.Drawing.Point(12, 150)
    Me.CheckBox6.AutoSize = True
    Me.CheckBox6.Text = ""
    Me.CheckBox6.UseVisualStyleBackColor = True
    Me.CheckBox6.Name = "CheckBox6"
    '
    'CheckBox7
    '
    Me.CheckBox7.Location = New System.Drawing.Point(12, 172)
    Me.CheckBox7.AutoSize = True
    Me.CheckBox7.Text = ""
    Me.CheckBox7.UseVisualStyleBackColor = True
    Me.CheckBox7.Name = "CheckBox7"
    '
    'CheckBox8
    '
    Me.CheckBox8.Location = New System.Drawing.Point(12, 194)
    Me.CheckBox8.AutoSize = True
    Me.CheckBox8.Text = ""
    Me.CheckBox8.UseVisualStyleBackColor = True
    Me.CheckBox8.Name = "CheckBox8"
    '
    'CheckBox9
    '
    Me.CheckBox9.Location = New System.Drawing.Point(12, 216)
    Me.CheckBox9.AutoSize = True
    Me.CheckBox9.Text = ""
    Me.CheckBox9.UseVisualStyleBackColor = True
    Me.CheckBox9.Name = "CheckBox9"
    '
    'ButtonOK
    '
    Me.ButtonOK.Location = New System.Drawing.Point(236, 250)
    Me.ButtonOK.Size = New System.Drawing.Size(80, 25)
    Me.ButtonOK.Text = "OK"
    Me.ButtonOK.UseVisualStyleBackColor = True
    Me.ButtonOK.Name = "ButtonOK"
    '
    'ButtonAnnulla
    '
    Me.ButtonAnnulla.Location = New System.Drawing.Point(322, 250)
    Me.ButtonAnnulla.Size = New System.Drawing.Size(80, 25)
    Me.ButtonAnnulla.Text = "Annulla"
    Me.ButtonAnnulla.UseVisualStyleBackColor = True
    Me.ButtonAnnulla.Name = "ButtonAnnulla"
    '
    'InputDati
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(414, 286)
    Me.Controls.Add(Me.LabelAnno)
    Me.Controls.Add(Me.ComboBoxAnno)
    Me.Controls.Add(Me.LabelDataInizio)
    Me.Controls.Add(Me.DateTimePickerInizio)
    Me.Controls.Add(Me.LabelDataFine)
    Me.Controls.Add(Me.DateTimePickerFine)
    Me.Controls.Add(Me.LabelTesto)
    Me.Controls.Add(Me.TextBoxTesto)
    Me.Controls.Add(Me.RadioButton1)
    Me.Controls.Add(Me.RadioButton2)
    Me.Controls.Add(Me.RadioButton3)
    Me.Controls.Add(Me.TextBoxRischio)
    Me.Controls.Add(Me.ButtonLookupRischio)
    Me.Controls.Add(Me.CheckBox1)
    Me.Controls.Add(Me.CheckBox2)
    Me.Controls.Add(Me.CheckBox3)
    Me.Controls.Add(Me.CheckBox4)
    Me.Controls.Add(Me.CheckBox5)
    Me.Controls.Add(Me.CheckBox6)
    Me.Controls.Add(Me.CheckBox7)
    Me.Controls.Add(Me.CheckBox8)
    Me.Controls.Add(Me.CheckBox9)
    Me.Controls.Add(Me.ButtonOK)
    Me.Controls.Add(Me.ButtonAnnulla)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.AcceptButton = Me.ButtonOK
    Me.CancelButton = Me.ButtonAnnulla
    Me.Name = "InputDati"
    Me.Text = "Input"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents LabelAnno As System.Windows.Forms.Label
  Friend WithEvents ComboBoxAnno As System.Windows.Forms.ComboBox
  Friend WithEvents LabelDataInizio As System.Windows.Forms.Label
  Friend WithEvents DateTimePickerInizio As System.Windows.Forms.DateTimePicker
  Friend WithEvents LabelDataFine As System.Windows.Forms.Label
  Friend WithEvents DateTimePickerFine As System.Windows.Forms.DateTimePicker
  Friend WithEvents LabelTesto As System.Windows.Forms.Label
  Friend WithEvents TextBoxTesto As System.Windows.Forms.TextBox
  Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
  Friend WithEvents TextBoxRischio As System.Windows.Forms.TextBox
  Friend WithEvents ButtonLookupRischio As System.Windows.Forms.Button
  Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
  Friend WithEvents ButtonOK As System.Windows.Forms.Button
  Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
End Class
