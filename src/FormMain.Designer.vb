<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxMonat = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxLayout = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownJahr = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxTitel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxFußzeile = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonBild = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxBildTitel = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownTag = New System.Windows.Forms.NumericUpDown()
        Me.ButtonTerminFarbe = New System.Windows.Forms.Button()
        Me.TextBoxTermin = New System.Windows.Forms.TextBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDownJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Öffnen"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Speichern"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Drucken"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Druckvorschau"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Einstellungen"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Info"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Freischalten"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboBoxMonat)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBoxLayout)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.NumericUpDownJahr)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBoxTitel)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBoxFußzeile)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ButtonBild)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBoxBildTitel)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.NumericUpDownTag)
        Me.Panel1.Controls.Add(Me.TextBoxTermin)
        Me.Panel1.Controls.Add(Me.ButtonTerminFarbe)
        Me.Panel1.Controls.Add(Me.ButtonUpdate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 536)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Monat"
        '
        'ComboBoxMonat
        '
        Me.ComboBoxMonat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonat.FormattingEnabled = True
        Me.ComboBoxMonat.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.ComboBoxMonat.Location = New System.Drawing.Point(10, 28)
        Me.ComboBoxMonat.Name = "ComboBoxMonat"
        Me.ComboBoxMonat.Size = New System.Drawing.Size(198, 21)
        Me.ComboBoxMonat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Layout"
        '
        'ComboBoxLayout
        '
        Me.ComboBoxLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLayout.FormattingEnabled = True
        Me.ComboBoxLayout.Items.AddRange(New Object() {"1 - Hochformat: Monat unter dem Bild", "2 - Hochformat: Monat unter dem Bild", "3 - Hochformat: Monat unter dem Bild", "4 - Hochformat: Monat unter dem Bild", "5 - Hochformat: Monat unter dem Bild", "6 - Hochformat: Monat unter dem Bild", "7 - Hochformat: Monat unter dem Bild", "8 - Hochformat: Monat unter dem Bild", "9 - Hochformat: Monat unter dem Bild", "10 - Hochformat: Monat unter dem Bild", "11 - Hochformat: Monat unter dem Bild", "12 - Hochformat: Monat unter dem Bild", "13 - Hochformat: drei Monate nebeneinander", "14 - Hochformat: drei Monate untereinander", "15 - Hochformat: drei Monate untereinander", "16 - Querformat: Bild mit Monatskalender", "17 - Querformat: Bild mit Monatskalender", "18 - Querformat: Bild mit Monatskalender", "19 - Querformat: Bild mit Monatskalender", "20 - Querformat: Bild mit Monatskalender", "21 - Querformat: Bild mit Monatskalender", "22 - Querformat: zwölf Monate in drei Reihen", "23 - Querformat: zwölf Monate in drei Reihen", "24 - Querformat: zwölf Monate in drei Reihen", "25 - Querformat: zwölf Monate in Spalten", "26 - Querformat: zwölf Monate in Spalten", "27 - Querformat: sechs Monate", "28 - Querformat: sechs Monate", "29 - Querformat: sechs Monate", "30 - Querformat: sechs Monate", "31 - Querformat: sechs Monate"})
        Me.ComboBoxLayout.Location = New System.Drawing.Point(10, 74)
        Me.ComboBoxLayout.Name = "ComboBoxLayout"
        Me.ComboBoxLayout.Size = New System.Drawing.Size(198, 21)
        Me.ComboBoxLayout.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Jahr"
        '
        'NumericUpDownJahr
        '
        Me.NumericUpDownJahr.Maximum = New Decimal(New Integer() {4098, 0, 0, 0})
        Me.NumericUpDownJahr.Minimum = New Decimal(New Integer() {1583, 0, 0, 0})
        Me.NumericUpDownJahr.Value = New Decimal(New Integer() {2026, 0, 0, 0})
        Me.NumericUpDownJahr.Location = New System.Drawing.Point(10, 120)
        Me.NumericUpDownJahr.Name = "NumericUpDownJahr"
        Me.NumericUpDownJahr.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownJahr.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Titel"
        '
        'TextBoxTitel
        '
        Me.TextBoxTitel.Location = New System.Drawing.Point(10, 166)
        Me.TextBoxTitel.Name = "TextBoxTitel"
        Me.TextBoxTitel.Size = New System.Drawing.Size(198, 20)
        Me.TextBoxTitel.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Fußzeile"
        '
        'TextBoxFußzeile
        '
        Me.TextBoxFußzeile.Location = New System.Drawing.Point(10, 212)
        Me.TextBoxFußzeile.Name = "TextBoxFußzeile"
        Me.TextBoxFußzeile.Size = New System.Drawing.Size(198, 20)
        Me.TextBoxFußzeile.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Bild des Monats"
        '
        'ButtonBild
        '
        Me.ButtonBild.Text = "Bild wählen..."
        Me.ButtonBild.UseVisualStyleBackColor = True
        Me.ButtonBild.Location = New System.Drawing.Point(10, 266)
        Me.ButtonBild.Name = "ButtonBild"
        Me.ButtonBild.Size = New System.Drawing.Size(198, 23)
        Me.ButtonBild.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 296)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Bildunterschrift"
        '
        'TextBoxBildTitel
        '
        Me.TextBoxBildTitel.Location = New System.Drawing.Point(10, 314)
        Me.TextBoxBildTitel.Name = "TextBoxBildTitel"
        Me.TextBoxBildTitel.Size = New System.Drawing.Size(198, 20)
        Me.TextBoxBildTitel.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 350)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Termin am Tag"
        '
        'NumericUpDownTag
        '
        Me.NumericUpDownTag.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDownTag.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownTag.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownTag.Location = New System.Drawing.Point(10, 368)
        Me.NumericUpDownTag.Name = "NumericUpDownTag"
        Me.NumericUpDownTag.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDownTag.TabIndex = 15
        '
        'ButtonTerminFarbe
        '
        Me.ButtonTerminFarbe.Text = "Farbe..."
        Me.ButtonTerminFarbe.UseVisualStyleBackColor = True
        Me.ButtonTerminFarbe.Location = New System.Drawing.Point(128, 368)
        Me.ButtonTerminFarbe.Name = "ButtonTerminFarbe"
        Me.ButtonTerminFarbe.Size = New System.Drawing.Size(80, 23)
        Me.ButtonTerminFarbe.TabIndex = 16
        '
        'TextBoxTermin
        '
        Me.TextBoxTermin.Location = New System.Drawing.Point(10, 396)
        Me.TextBoxTermin.Name = "TextBoxTermin"
        Me.TextBoxTermin.Size = New System.Drawing.Size(198, 20)
        Me.TextBoxTermin.TabIndex = 17
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Text = "Update verfügbar"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Visible = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(10, 440)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(198, 23)
        Me.ButtonUpdate.TabIndex = 18
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(220, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(564, 536)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Kalender (*.kal)|*.kal|Alle Dateien (*.*)|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "kal"
        Me.SaveFileDialog1.Filter = "Kalender (*.kal)|*.kal"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "Bilder (*.jpg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Alle Dateien (*.*)|*.*"
        '
        'ColorDialog1
        '
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Kalender"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowCurrentPage = True
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(600, 800)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SF FixFotokalender"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumericUpDownJahr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMonat As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxLayout As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFußzeile As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonBild As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBildTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownTag As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonTerminFarbe As System.Windows.Forms.Button
    Friend WithEvents TextBoxTermin As System.Windows.Forms.TextBox
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog

End Class
