<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEinstellungen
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEinstellungen))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButtonSchriftart = New System.Windows.Forms.Button()
        Me.ButtonSchriftfarbe = New System.Windows.Forms.Button()
        Me.PictureBoxSchriftMuster = New System.Windows.Forms.PictureBox()
        Me.ComboBoxSchriftart = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDownTransparenz = New System.Windows.Forms.NumericUpDown()
        Me.ButtonKalenderFarbeBoxTermin = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonKalenderFarbeBoxSo = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonKalenderFarbeBox2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonKalenderFarbeBox1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownKalenderRahmenstärke = New System.Windows.Forms.NumericUpDown()
        Me.ButtonKalenderFarbeSchatten = New System.Windows.Forms.Button()
        Me.NumericUpDownKalenderSchattenstärke = New System.Windows.Forms.NumericUpDown()
        Me.ButtonKalenderFarbeRahmen = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownBildrand = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownBildRahmenStärke = New System.Windows.Forms.NumericUpDown()
        Me.ButtonBildSchattenFarbe = New System.Windows.Forms.Button()
        Me.NumericUpDownBildSchattenStärke = New System.Windows.Forms.NumericUpDown()
        Me.ButtonBildRahmenFarbe = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownRandLinks = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandOben = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandUnten = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRandRechts = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.CheckBoxFeiertageAnzeigen = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.NumericUpDownKalenderBreite = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownKalenderSpalten = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxKalenderMonatOBen = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKalenderWochentagOben = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NumericUpDownKalenderHöhe = New System.Windows.Forms.NumericUpDown()
        Me.ButtonÜbernehmen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBoxSchriftMuster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDownTransparenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownKalenderRahmenstärke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownKalenderSchattenstärke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownBildrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBildRahmenStärke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBildSchattenStärke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownRandLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandOben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandUnten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.NumericUpDownKalenderBreite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownKalenderSpalten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownKalenderHöhe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(350, 330)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "ChooseColor.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Font.bmp")
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.FontDialog1.FontMustExist = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(429, 324)
        Me.TabControl1.TabIndex = 21
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(421, 298)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Schriften"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonSchriftart)
        Me.GroupBox2.Controls.Add(Me.ButtonSchriftfarbe)
        Me.GroupBox2.Controls.Add(Me.PictureBoxSchriftMuster)
        Me.GroupBox2.Controls.Add(Me.ComboBoxSchriftart)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(374, 262)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Schriften"
        '
        'ButtonSchriftart
        '
        Me.ButtonSchriftart.ImageIndex = 1
        Me.ButtonSchriftart.ImageList = Me.ImageList1
        Me.ButtonSchriftart.Location = New System.Drawing.Point(37, 210)
        Me.ButtonSchriftart.Name = "ButtonSchriftart"
        Me.ButtonSchriftart.Size = New System.Drawing.Size(143, 26)
        Me.ButtonSchriftart.TabIndex = 6
        Me.ButtonSchriftart.Text = "Schriftart"
        Me.ButtonSchriftart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonSchriftart, "Ändert die Schriftart und -größe")
        Me.ButtonSchriftart.UseVisualStyleBackColor = True
        '
        'ButtonSchriftfarbe
        '
        Me.ButtonSchriftfarbe.ImageIndex = 0
        Me.ButtonSchriftfarbe.ImageList = Me.ImageList1
        Me.ButtonSchriftfarbe.Location = New System.Drawing.Point(211, 210)
        Me.ButtonSchriftfarbe.Name = "ButtonSchriftfarbe"
        Me.ButtonSchriftfarbe.Size = New System.Drawing.Size(143, 26)
        Me.ButtonSchriftfarbe.TabIndex = 5
        Me.ButtonSchriftfarbe.Text = "Schriftfarbe"
        Me.ButtonSchriftfarbe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonSchriftfarbe, "Ändert die Schriftfarbe")
        Me.ButtonSchriftfarbe.UseVisualStyleBackColor = True
        '
        'PictureBoxSchriftMuster
        '
        Me.PictureBoxSchriftMuster.BackColor = System.Drawing.Color.White
        Me.PictureBoxSchriftMuster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxSchriftMuster.Location = New System.Drawing.Point(37, 72)
        Me.PictureBoxSchriftMuster.Name = "PictureBoxSchriftMuster"
        Me.PictureBoxSchriftMuster.Size = New System.Drawing.Size(317, 113)
        Me.PictureBoxSchriftMuster.TabIndex = 1
        Me.PictureBoxSchriftMuster.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxSchriftMuster, "Vorschau der Schrift")
        '
        'ComboBoxSchriftart
        '
        Me.ComboBoxSchriftart.FormattingEnabled = True
        Me.ComboBoxSchriftart.Items.AddRange(New Object() {"Kalendertitel (Mein Kalender ...)", "Monatsbezeichnung (Januar ...)", "Bildbeschreibung (Unser Urlaub in ...)", "Datumszahl (1,2,3,4 ... 31)", "Datumszahl vom Sonntag (1,2,3,4 ... 31)", "Wochentag (Mo, Di ... So)", "Feiertag (Neujahr ...)", "Termine (Geburtstag ...)", "Kalenderwoche (1-52)", "Fußzeile (erstellt von...)"})
        Me.ComboBoxSchriftart.Location = New System.Drawing.Point(37, 27)
        Me.ComboBoxSchriftart.Name = "ComboBoxSchriftart"
        Me.ComboBoxSchriftart.Size = New System.Drawing.Size(317, 21)
        Me.ComboBoxSchriftart.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ComboBoxSchriftart, "Auswahl der Schrift im Kalender")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(421, 298)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Kalender"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownTransparenz)
        Me.GroupBox4.Controls.Add(Me.ButtonKalenderFarbeBoxTermin)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.ButtonKalenderFarbeBoxSo)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.ButtonKalenderFarbeBox2)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.ButtonKalenderFarbeBox1)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownKalenderRahmenstärke)
        Me.GroupBox4.Controls.Add(Me.ButtonKalenderFarbeSchatten)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownKalenderSchattenstärke)
        Me.GroupBox4.Controls.Add(Me.ButtonKalenderFarbeRahmen)
        Me.GroupBox4.Location = New System.Drawing.Point(23, 130)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(374, 149)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Datumsfelder"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(33, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Transparenz"
        '
        'NumericUpDownTransparenz
        '
        Me.NumericUpDownTransparenz.Location = New System.Drawing.Point(251, 70)
        Me.NumericUpDownTransparenz.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownTransparenz.Name = "NumericUpDownTransparenz"
        Me.NumericUpDownTransparenz.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownTransparenz.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.NumericUpDownTransparenz, "Stellt die Transparenz der Datumfelder ein, dabei sollte der Schattenwert auf 0 g" & _
                "estellt werden. 0 ist keine Transparenz und 255 wäre die komplette Transparenz." & _
                "")
        Me.NumericUpDownTransparenz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonKalenderFarbeBoxTermin
        '
        Me.ButtonKalenderFarbeBoxTermin.BackColor = System.Drawing.Color.Red
        Me.ButtonKalenderFarbeBoxTermin.ImageList = Me.ImageList1
        Me.ButtonKalenderFarbeBoxTermin.Location = New System.Drawing.Point(322, 122)
        Me.ButtonKalenderFarbeBoxTermin.Name = "ButtonKalenderFarbeBoxTermin"
        Me.ButtonKalenderFarbeBoxTermin.Size = New System.Drawing.Size(20, 20)
        Me.ButtonKalenderFarbeBoxTermin.TabIndex = 24
        Me.ButtonKalenderFarbeBoxTermin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonKalenderFarbeBoxTermin, "Ändert die Füllfarbe der Termine")
        Me.ButtonKalenderFarbeBoxTermin.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(211, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Füllfarbe Termin"
        '
        'ButtonKalenderFarbeBoxSo
        '
        Me.ButtonKalenderFarbeBoxSo.BackColor = System.Drawing.Color.Red
        Me.ButtonKalenderFarbeBoxSo.ImageList = Me.ImageList1
        Me.ButtonKalenderFarbeBoxSo.Location = New System.Drawing.Point(144, 120)
        Me.ButtonKalenderFarbeBoxSo.Name = "ButtonKalenderFarbeBoxSo"
        Me.ButtonKalenderFarbeBoxSo.Size = New System.Drawing.Size(20, 20)
        Me.ButtonKalenderFarbeBoxSo.TabIndex = 22
        Me.ButtonKalenderFarbeBoxSo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonKalenderFarbeBoxSo, "Ändert die Füllfarbe für Sonn- und Feiertage")
        Me.ButtonKalenderFarbeBoxSo.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Füllfarbe Sonntag/Ft."
        '
        'ButtonKalenderFarbeBox2
        '
        Me.ButtonKalenderFarbeBox2.BackColor = System.Drawing.Color.Red
        Me.ButtonKalenderFarbeBox2.ImageList = Me.ImageList1
        Me.ButtonKalenderFarbeBox2.Location = New System.Drawing.Point(322, 96)
        Me.ButtonKalenderFarbeBox2.Name = "ButtonKalenderFarbeBox2"
        Me.ButtonKalenderFarbeBox2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonKalenderFarbeBox2.TabIndex = 20
        Me.ButtonKalenderFarbeBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonKalenderFarbeBox2, "Ändert die Füllfarbe der Datumsfelder in jeder zweiten Zeile")
        Me.ButtonKalenderFarbeBox2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(211, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Füllfarbe 2. Zeile"
        '
        'ButtonKalenderFarbeBox1
        '
        Me.ButtonKalenderFarbeBox1.BackColor = System.Drawing.Color.Red
        Me.ButtonKalenderFarbeBox1.ImageList = Me.ImageList1
        Me.ButtonKalenderFarbeBox1.Location = New System.Drawing.Point(144, 94)
        Me.ButtonKalenderFarbeBox1.Name = "ButtonKalenderFarbeBox1"
        Me.ButtonKalenderFarbeBox1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonKalenderFarbeBox1.TabIndex = 18
        Me.ButtonKalenderFarbeBox1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonKalenderFarbeBox1, "Ändert die Füllfarbe der Datumsfelder in der ersten Zeile")
        Me.ButtonKalenderFarbeBox1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Füllfarbe 1. Zeile"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Schatten"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Rahmen"
        '
        'NumericUpDownKalenderRahmenstärke
        '
        Me.NumericUpDownKalenderRahmenstärke.DecimalPlaces = 2
        Me.NumericUpDownKalenderRahmenstärke.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownKalenderRahmenstärke.Location = New System.Drawing.Point(251, 18)
        Me.NumericUpDownKalenderRahmenstärke.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownKalenderRahmenstärke.Name = "NumericUpDownKalenderRahmenstärke"
        Me.NumericUpDownKalenderRahmenstärke.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownKalenderRahmenstärke.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.NumericUpDownKalenderRahmenstärke, "Definiert die Stärke des Rahmens um das Datumsfeld")
        Me.NumericUpDownKalenderRahmenstärke.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonKalenderFarbeSchatten
        '
        Me.ButtonKalenderFarbeSchatten.BackColor = System.Drawing.Color.Red
        Me.ButtonKalenderFarbeSchatten.ImageList = Me.ImageList1
        Me.ButtonKalenderFarbeSchatten.Location = New System.Drawing.Point(322, 44)
        Me.ButtonKalenderFarbeSchatten.Name = "ButtonKalenderFarbeSchatten"
        Me.ButtonKalenderFarbeSchatten.Size = New System.Drawing.Size(20, 20)
        Me.ButtonKalenderFarbeSchatten.TabIndex = 10
        Me.ButtonKalenderFarbeSchatten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonKalenderFarbeSchatten, "Ändert die Farbe des Schattens vom Datumsfeld")
        Me.ButtonKalenderFarbeSchatten.UseVisualStyleBackColor = False
        '
        'NumericUpDownKalenderSchattenstärke
        '
        Me.NumericUpDownKalenderSchattenstärke.DecimalPlaces = 2
        Me.NumericUpDownKalenderSchattenstärke.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownKalenderSchattenstärke.Location = New System.Drawing.Point(251, 44)
        Me.NumericUpDownKalenderSchattenstärke.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownKalenderSchattenstärke.Name = "NumericUpDownKalenderSchattenstärke"
        Me.NumericUpDownKalenderSchattenstärke.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownKalenderSchattenstärke.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.NumericUpDownKalenderSchattenstärke, "Definiert die Stärke des Schattens")
        Me.NumericUpDownKalenderSchattenstärke.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonKalenderFarbeRahmen
        '
        Me.ButtonKalenderFarbeRahmen.BackColor = System.Drawing.Color.Red
        Me.ButtonKalenderFarbeRahmen.ImageList = Me.ImageList1
        Me.ButtonKalenderFarbeRahmen.Location = New System.Drawing.Point(322, 18)
        Me.ButtonKalenderFarbeRahmen.Name = "ButtonKalenderFarbeRahmen"
        Me.ButtonKalenderFarbeRahmen.Size = New System.Drawing.Size(20, 20)
        Me.ButtonKalenderFarbeRahmen.TabIndex = 11
        Me.ButtonKalenderFarbeRahmen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonKalenderFarbeRahmen, "Ändert die Farbe des Rahmens vom Datumsfeld")
        Me.ButtonKalenderFarbeRahmen.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NumericUpDownBildrand)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownBildRahmenStärke)
        Me.GroupBox1.Controls.Add(Me.ButtonBildSchattenFarbe)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownBildSchattenStärke)
        Me.GroupBox1.Controls.Add(Me.ButtonBildRahmenFarbe)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(374, 107)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bilder"
        '
        'NumericUpDownBildrand
        '
        Me.NumericUpDownBildrand.DecimalPlaces = 2
        Me.NumericUpDownBildrand.Location = New System.Drawing.Point(252, 71)
        Me.NumericUpDownBildrand.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownBildrand.Name = "NumericUpDownBildrand"
        Me.NumericUpDownBildrand.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownBildrand.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.NumericUpDownBildrand, "Hält vom eingestellten Seitenrand einen Mindestabstand")
        Me.NumericUpDownBildrand.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(34, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(170, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Bildrand (Abstand vom Seitenrand)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Bildschatten"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Bildrahmen"
        '
        'NumericUpDownBildRahmenStärke
        '
        Me.NumericUpDownBildRahmenStärke.DecimalPlaces = 2
        Me.NumericUpDownBildRahmenStärke.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownBildRahmenStärke.Location = New System.Drawing.Point(252, 19)
        Me.NumericUpDownBildRahmenStärke.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownBildRahmenStärke.Name = "NumericUpDownBildRahmenStärke"
        Me.NumericUpDownBildRahmenStärke.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownBildRahmenStärke.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.NumericUpDownBildRahmenStärke, "Zeichnet mit der eingegebenen Stärke einen Rahmen um das Bild")
        Me.NumericUpDownBildRahmenStärke.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonBildSchattenFarbe
        '
        Me.ButtonBildSchattenFarbe.BackColor = System.Drawing.Color.Red
        Me.ButtonBildSchattenFarbe.ImageList = Me.ImageList1
        Me.ButtonBildSchattenFarbe.Location = New System.Drawing.Point(323, 45)
        Me.ButtonBildSchattenFarbe.Name = "ButtonBildSchattenFarbe"
        Me.ButtonBildSchattenFarbe.Size = New System.Drawing.Size(20, 20)
        Me.ButtonBildSchattenFarbe.TabIndex = 4
        Me.ButtonBildSchattenFarbe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonBildSchattenFarbe, "Ändert die Farbe des Bildschattens")
        Me.ButtonBildSchattenFarbe.UseVisualStyleBackColor = False
        '
        'NumericUpDownBildSchattenStärke
        '
        Me.NumericUpDownBildSchattenStärke.DecimalPlaces = 2
        Me.NumericUpDownBildSchattenStärke.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownBildSchattenStärke.Location = New System.Drawing.Point(252, 45)
        Me.NumericUpDownBildSchattenStärke.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownBildSchattenStärke.Name = "NumericUpDownBildSchattenStärke"
        Me.NumericUpDownBildSchattenStärke.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDownBildSchattenStärke.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.NumericUpDownBildSchattenStärke, "Zeichnet mit der angegebenen Stärke einen Bildschatten")
        Me.NumericUpDownBildSchattenStärke.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonBildRahmenFarbe
        '
        Me.ButtonBildRahmenFarbe.BackColor = System.Drawing.Color.Red
        Me.ButtonBildRahmenFarbe.ImageList = Me.ImageList1
        Me.ButtonBildRahmenFarbe.Location = New System.Drawing.Point(323, 19)
        Me.ButtonBildRahmenFarbe.Name = "ButtonBildRahmenFarbe"
        Me.ButtonBildRahmenFarbe.Size = New System.Drawing.Size(20, 20)
        Me.ButtonBildRahmenFarbe.TabIndex = 4
        Me.ButtonBildRahmenFarbe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonBildRahmenFarbe, "Ändert die Farbe des Bildrahmens")
        Me.ButtonBildRahmenFarbe.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(421, 298)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Allgemeines"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NumericUpDownRandLinks)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownRandOben)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownRandUnten)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownRandRechts)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(25, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(370, 150)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seitenränder"
        '
        'NumericUpDownRandLinks
        '
        Me.NumericUpDownRandLinks.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SeiteRandLinks", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownRandLinks.DecimalPlaces = 2
        Me.NumericUpDownRandLinks.Location = New System.Drawing.Point(193, 30)
        Me.NumericUpDownRandLinks.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandLinks.Name = "NumericUpDownRandLinks"
        Me.NumericUpDownRandLinks.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownRandLinks.TabIndex = 1
        Me.NumericUpDownRandLinks.Value = My.MySettings.Default.SeiteRandLinks
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(255, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "mm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(93, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Linker Rand"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(255, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "mm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(93, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Oberer Rand"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(255, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "mm"
        '
        'NumericUpDownRandOben
        '
        Me.NumericUpDownRandOben.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SeiteRandOben", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownRandOben.DecimalPlaces = 2
        Me.NumericUpDownRandOben.Location = New System.Drawing.Point(193, 56)
        Me.NumericUpDownRandOben.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandOben.Name = "NumericUpDownRandOben"
        Me.NumericUpDownRandOben.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownRandOben.TabIndex = 3
        Me.NumericUpDownRandOben.Value = My.MySettings.Default.SeiteRandOben
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(255, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "mm"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(93, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Rechter Rand"
        '
        'NumericUpDownRandUnten
        '
        Me.NumericUpDownRandUnten.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SeiteRandUnten", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownRandUnten.DecimalPlaces = 2
        Me.NumericUpDownRandUnten.Location = New System.Drawing.Point(193, 108)
        Me.NumericUpDownRandUnten.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandUnten.Name = "NumericUpDownRandUnten"
        Me.NumericUpDownRandUnten.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownRandUnten.TabIndex = 7
        Me.NumericUpDownRandUnten.Value = My.MySettings.Default.SeiteRandUnten
        '
        'NumericUpDownRandRechts
        '
        Me.NumericUpDownRandRechts.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SeiteRandRechts", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownRandRechts.DecimalPlaces = 2
        Me.NumericUpDownRandRechts.Location = New System.Drawing.Point(193, 82)
        Me.NumericUpDownRandRechts.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownRandRechts.Name = "NumericUpDownRandRechts"
        Me.NumericUpDownRandRechts.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownRandRechts.TabIndex = 5
        Me.NumericUpDownRandRechts.Value = My.MySettings.Default.SeiteRandRechts
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(93, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Unterer Rand"
        '
        'TabPage4
        '
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage4.Controls.Add(Me.CheckBoxFeiertageAnzeigen)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(421, 298)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Feiertage"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'CheckBoxFeiertageAnzeigen
        '
        Me.CheckBoxFeiertageAnzeigen.AutoSize = True
        Me.CheckBoxFeiertageAnzeigen.Checked = My.MySettings.Default.FeiertageDeaktivAnzeigen
        Me.CheckBoxFeiertageAnzeigen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxFeiertageAnzeigen.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertageDeaktivAnzeigen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxFeiertageAnzeigen.Location = New System.Drawing.Point(24, 270)
        Me.CheckBoxFeiertageAnzeigen.Name = "CheckBoxFeiertageAnzeigen"
        Me.CheckBoxFeiertageAnzeigen.Size = New System.Drawing.Size(219, 17)
        Me.CheckBoxFeiertageAnzeigen.TabIndex = 1
        Me.CheckBoxFeiertageAnzeigen.Text = "Deaktivierte Feiertage trotzdem anzeigen"
        Me.CheckBoxFeiertageAnzeigen.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CheckBox27)
        Me.Panel1.Controls.Add(Me.CheckBox26)
        Me.Panel1.Controls.Add(Me.CheckBox25)
        Me.Panel1.Controls.Add(Me.CheckBox24)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.CheckBox22)
        Me.Panel1.Controls.Add(Me.CheckBox21)
        Me.Panel1.Controls.Add(Me.CheckBox20)
        Me.Panel1.Controls.Add(Me.CheckBox19)
        Me.Panel1.Controls.Add(Me.CheckBox18)
        Me.Panel1.Controls.Add(Me.CheckBox17)
        Me.Panel1.Controls.Add(Me.CheckBox16)
        Me.Panel1.Controls.Add(Me.CheckBox15)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.CheckBox12)
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Location = New System.Drawing.Point(20, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(379, 233)
        Me.Panel1.TabIndex = 0
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Checked = My.MySettings.Default.FeiertagNationalfeiertag
        Me.CheckBox27.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagNationalfeiertag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox27.Location = New System.Drawing.Point(188, 322)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox27.TabIndex = 26
        Me.CheckBox27.Text = "Österr. Nationalfeiertag"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Checked = My.MySettings.Default.FeiertagWeißerSonntag
        Me.CheckBox26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox26.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagWeißerSonntag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox26.Location = New System.Drawing.Point(34, 230)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox26.TabIndex = 25
        Me.CheckBox26.Text = "Weißer Sonntag"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Checked = My.MySettings.Default.FeiertagSilvester
        Me.CheckBox25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox25.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagSilvester", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox25.Location = New System.Drawing.Point(188, 299)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox25.TabIndex = 24
        Me.CheckBox25.Text = "Silvester"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Checked = My.MySettings.Default.FeiertagWeihnachtsfeiertag2
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagWeihnachtsfeiertag2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox24.Location = New System.Drawing.Point(188, 276)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox24.TabIndex = 23
        Me.CheckBox24.Text = "2. Weihnachtsfeiertag"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Checked = My.MySettings.Default.FeiertagWeihnachtsfeiertag1
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagWeihnachtsfeiertag1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox23.Location = New System.Drawing.Point(188, 253)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox23.TabIndex = 22
        Me.CheckBox23.Text = "1. Weihnachtsfeiertag"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Checked = My.MySettings.Default.FeiertagHeiligabend
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagHeiligabend", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox22.Location = New System.Drawing.Point(188, 230)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox22.TabIndex = 21
        Me.CheckBox22.Text = "Heilig Abend"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Checked = My.MySettings.Default.FeiertagAdvent
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagAdvent", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox21.Location = New System.Drawing.Point(188, 207)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox21.TabIndex = 20
        Me.CheckBox21.Text = "Advent"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Checked = My.MySettings.Default.FeiertagBußundBettag
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox20.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagBußundBettag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox20.Location = New System.Drawing.Point(188, 184)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox20.TabIndex = 19
        Me.CheckBox20.Text = "Buß- und Bettag"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Checked = My.MySettings.Default.FeiertagAllerheiligen
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagAllerheiligen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox19.Location = New System.Drawing.Point(188, 161)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox19.TabIndex = 18
        Me.CheckBox19.Text = "Allerheiligen"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = My.MySettings.Default.FeiertagReformationstag
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagReformationstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox18.Location = New System.Drawing.Point(188, 138)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox18.TabIndex = 17
        Me.CheckBox18.Text = "Reformationstag"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Checked = My.MySettings.Default.FeiertagTagDerDeutschenEinheit
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagTagDerDeutschenEinheit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox17.Location = New System.Drawing.Point(188, 115)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox17.TabIndex = 16
        Me.CheckBox17.Text = "Tag der dt. Einheit"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Checked = My.MySettings.Default.FeiertagMariaHimmelfahrt
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagMariaHimmelfahrt", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox16.Location = New System.Drawing.Point(188, 92)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox16.TabIndex = 15
        Me.CheckBox16.Text = "Mariä Himmelfahrt"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Checked = My.MySettings.Default.FeiertagFronleichnam
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagFronleichnam", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox15.Location = New System.Drawing.Point(188, 69)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox15.TabIndex = 14
        Me.CheckBox15.Text = "Fronleichnam"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Checked = My.MySettings.Default.FeiertagPfingstmontag
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagPfingstmontag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox14.Location = New System.Drawing.Point(188, 46)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox14.TabIndex = 13
        Me.CheckBox14.Text = "Pfingstmontag"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Checked = My.MySettings.Default.FeiertagPfingstsonntag
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagPfingstsonntag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox13.Location = New System.Drawing.Point(188, 23)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox13.TabIndex = 12
        Me.CheckBox13.Text = "Pfingstsonntag"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Checked = My.MySettings.Default.FeiertagChristiHimmelfahrt
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagChristiHimmelfahrt", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox12.Location = New System.Drawing.Point(34, 299)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox12.TabIndex = 11
        Me.CheckBox12.Text = "Chr. Himmelfahrt"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = My.MySettings.Default.FeiertagMuttertag
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagMuttertag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox11.Location = New System.Drawing.Point(34, 276)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox11.TabIndex = 10
        Me.CheckBox11.Text = "Muttertag"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = My.MySettings.Default.FeiertagMaifeiertag
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagMaifeiertag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox10.Location = New System.Drawing.Point(34, 253)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.Text = "Maifeiertag"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = My.MySettings.Default.FeiertagOstermontag
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagOstermontag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox9.Location = New System.Drawing.Point(34, 207)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox9.TabIndex = 8
        Me.CheckBox9.Text = "Ostermontag"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = My.MySettings.Default.FeiertagOstersonntag
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagOstersonntag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox8.Location = New System.Drawing.Point(34, 184)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox8.TabIndex = 7
        Me.CheckBox8.Text = "Ostersonntag"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = My.MySettings.Default.FeiertagKarfreitag
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagKarfreitag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox7.Location = New System.Drawing.Point(34, 161)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.Text = "Karfreitag"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = My.MySettings.Default.FeiertagAschermittwoch
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagAschermittwoch", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox6.Location = New System.Drawing.Point(34, 138)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(101, 17)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "Aschermittwoch"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = My.MySettings.Default.FeiertagFaschingsdienstag
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagFaschingsdienstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox5.Location = New System.Drawing.Point(34, 115)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "Fastnacht"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = My.MySettings.Default.FeiertagRosenmontag
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagRosenmontag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox4.Location = New System.Drawing.Point(34, 92)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Rosenmontag"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = My.MySettings.Default.FeiertagValentinstag
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagValentinstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox3.Location = New System.Drawing.Point(34, 69)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Valentinstag"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = My.MySettings.Default.FeiertagHeiligeDreiKönige
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagHeiligeDreiKönige", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox2.Location = New System.Drawing.Point(34, 46)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Heilige Drei Könige"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = My.MySettings.Default.FeiertagNeujahr
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FeiertagNeujahr", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.Location = New System.Drawing.Point(34, 23)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Neujahr"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(421, 298)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Experteneinstellungen"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownKalenderBreite)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownKalenderSpalten)
        Me.GroupBox5.Controls.Add(Me.CheckBoxKalenderMonatOBen)
        Me.GroupBox5.Controls.Add(Me.CheckBoxKalenderWochentagOben)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.NumericUpDownKalenderHöhe)
        Me.GroupBox5.Location = New System.Drawing.Point(25, 23)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(368, 251)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Spezielle Kalendereinstellungen"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(89, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(217, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Breite des Kalenders in mm (0 = Seitenbreite)"
        Me.ToolTip1.SetToolTip(Me.Label21, "Definiert die Breite des Kalenders in mm. Bei 0 wird die automatische Einstellung" & _
                " verwendet.")
        '
        'NumericUpDownKalenderBreite
        '
        Me.NumericUpDownKalenderBreite.DecimalPlaces = 2
        Me.NumericUpDownKalenderBreite.Location = New System.Drawing.Point(22, 95)
        Me.NumericUpDownKalenderBreite.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDownKalenderBreite.Name = "NumericUpDownKalenderBreite"
        Me.NumericUpDownKalenderBreite.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDownKalenderBreite.TabIndex = 6
        Me.NumericUpDownKalenderBreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownKalenderBreite.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDownKalenderSpalten
        '
        Me.NumericUpDownKalenderSpalten.Location = New System.Drawing.Point(22, 43)
        Me.NumericUpDownKalenderSpalten.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDownKalenderSpalten.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownKalenderSpalten.Name = "NumericUpDownKalenderSpalten"
        Me.NumericUpDownKalenderSpalten.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDownKalenderSpalten.TabIndex = 2
        Me.NumericUpDownKalenderSpalten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDownKalenderSpalten, "Stellt die Spalten ein. 1 =  alle Tage untereinander , 31 = alle Tage nebeneinand" & _
                "er")
        Me.NumericUpDownKalenderSpalten.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'CheckBoxKalenderMonatOBen
        '
        Me.CheckBoxKalenderMonatOBen.AutoSize = True
        Me.CheckBoxKalenderMonatOBen.Location = New System.Drawing.Point(22, 170)
        Me.CheckBoxKalenderMonatOBen.Name = "CheckBoxKalenderMonatOBen"
        Me.CheckBoxKalenderMonatOBen.Size = New System.Drawing.Size(250, 17)
        Me.CheckBoxKalenderMonatOBen.TabIndex = 5
        Me.CheckBoxKalenderMonatOBen.Text = "Der Monat soll direkt über dem Kalender stehen"
        Me.ToolTip1.SetToolTip(Me.CheckBoxKalenderMonatOBen, "Die Monatsbezeichnung wird nicht unter dem Titel, sondern über dem Kalender selbe" & _
                "r ausgegeben.")
        Me.CheckBoxKalenderMonatOBen.UseVisualStyleBackColor = True
        '
        'CheckBoxKalenderWochentagOben
        '
        Me.CheckBoxKalenderWochentagOben.AutoSize = True
        Me.CheckBoxKalenderWochentagOben.Location = New System.Drawing.Point(22, 147)
        Me.CheckBoxKalenderWochentagOben.Name = "CheckBoxKalenderWochentagOben"
        Me.CheckBoxKalenderWochentagOben.Size = New System.Drawing.Size(334, 17)
        Me.CheckBoxKalenderWochentagOben.TabIndex = 0
        Me.CheckBoxKalenderWochentagOben.Text = "Der Wochentag soll bei 7 Spalten oberhalb des Kalenders stehen"
        Me.ToolTip1.SetToolTip(Me.CheckBoxKalenderWochentagOben, "Wenn 7 Spalten verwendet werden, wird der Mochentag nur einmal über dem Kalender " & _
                "ausgegeben (Mo bis Fr).")
        Me.CheckBoxKalenderWochentagOben.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(89, 71)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(214, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Höhe des Kalenders in mm (0 = Seitenhöhe)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(89, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(188, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Spalten (Datumsfelder nebeneinander)"
        '
        'NumericUpDownKalenderHöhe
        '
        Me.NumericUpDownKalenderHöhe.DecimalPlaces = 2
        Me.NumericUpDownKalenderHöhe.Location = New System.Drawing.Point(22, 69)
        Me.NumericUpDownKalenderHöhe.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDownKalenderHöhe.Name = "NumericUpDownKalenderHöhe"
        Me.NumericUpDownKalenderHöhe.Size = New System.Drawing.Size(61, 20)
        Me.NumericUpDownKalenderHöhe.TabIndex = 3
        Me.NumericUpDownKalenderHöhe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDownKalenderHöhe, "Definiert die Höhe des Kalenders in mm. Bei 0 wird die automatische Einstellung v" & _
                "erwendet.")
        Me.NumericUpDownKalenderHöhe.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(196, 330)
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(148, 23)
        Me.ButtonÜbernehmen.TabIndex = 22
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        '
        'FormEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 365)
        Me.Controls.Add(Me.ButtonÜbernehmen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEinstellungen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBoxSchriftMuster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDownTransparenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownKalenderRahmenstärke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownKalenderSchattenstärke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownBildrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBildRahmenStärke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBildSchattenStärke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownRandLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandOben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandUnten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandRechts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.NumericUpDownKalenderBreite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownKalenderSpalten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownKalenderHöhe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownBildSchattenStärke As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonBildSchattenFarbe As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownBildRahmenStärke As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonBildRahmenFarbe As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents NumericUpDownRandUnten As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRandRechts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRandOben As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRandLinks As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonÜbernehmen As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownBildrand As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSchriftart As System.Windows.Forms.Button
    Friend WithEvents ButtonSchriftfarbe As System.Windows.Forms.Button
    Friend WithEvents PictureBoxSchriftMuster As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxSchriftart As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownKalenderRahmenstärke As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonKalenderFarbeSchatten As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownKalenderSchattenstärke As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonKalenderFarbeRahmen As System.Windows.Forms.Button
    Friend WithEvents ButtonKalenderFarbeBoxTermin As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonKalenderFarbeBoxSo As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonKalenderFarbeBox2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonKalenderFarbeBox1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownTransparenz As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxKalenderWochentagOben As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownKalenderHöhe As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownKalenderSpalten As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxKalenderMonatOBen As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownKalenderBreite As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxFeiertageAnzeigen As System.Windows.Forms.CheckBox
End Class
