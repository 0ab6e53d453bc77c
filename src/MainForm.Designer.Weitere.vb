Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        '
        'Lbl_System_Bemessungsnorm
        '
        Me.Lbl_System_Bemessungsnorm.Text = "Eurocode 5"
        Me.Lbl_System_Bemessungsnorm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Bemessungsnorm_Label
        '
        Me.Lbl_Bemessungsnorm_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Lbl_Bemessungsnorm_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Bemessungsnorm_Label.Location = New System.Drawing.Point(455, 0)
        Me.Lbl_Bemessungsnorm_Label.Name = "Lbl_Bemessungsnorm_Label"
        Me.Lbl_Bemessungsnorm_Label.Size = New System.Drawing.Size(288, 24)
        Me.Lbl_Bemessungsnorm_Label.TabIndex = 2
        Me.Lbl_Bemessungsnorm_Label.Text = "Bemessungsnorm:"
        Me.Lbl_Bemessungsnorm_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 207)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(142, 13)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Ausnutzung Randspannung "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(829, 243)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 18)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "X"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(756, 243)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 18)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "IX"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(684, 243)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 18)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "VIII"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(615, 243)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 18)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "VII"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(548, 243)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(22, 18)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "VI"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(479, 243)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(18, 18)
        Me.Label26.TabIndex = 28
        Me.Label26.Text = "V"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(408, 243)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 18)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "IV"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(339, 243)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 18)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "III"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(271, 243)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(16, 18)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "II"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(206, 243)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(12, 18)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "I"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 270)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(122, 13)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Bereich zur Optimierung:"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(813, 268)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown1.TabIndex = 22
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(743, 268)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown2.TabIndex = 21
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown3.Location = New System.Drawing.Point(673, 268)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown3.TabIndex = 20
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown3.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown4.Location = New System.Drawing.Point(603, 268)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown4.TabIndex = 19
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown4.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown5.Location = New System.Drawing.Point(533, 268)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown5.TabIndex = 18
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown5.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown6.Location = New System.Drawing.Point(463, 268)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown6.TabIndex = 17
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown6.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown7.Location = New System.Drawing.Point(393, 268)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown7.TabIndex = 16
        Me.NumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown7.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown8.Location = New System.Drawing.Point(323, 268)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown8.TabIndex = 15
        Me.NumericUpDown8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown8.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown9.Location = New System.Drawing.Point(253, 268)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown9.TabIndex = 14
        Me.NumericUpDown9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown9.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown10.Location = New System.Drawing.Point(183, 268)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown10.TabIndex = 13
        Me.NumericUpDown10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown10.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"SOLLAVO-VB-48-7.5x100", "SOLLAVO-VB-48-7.5x110", "SOLLAVO-VB-48-7.5x165"})
        Me.ComboBox1.Location = New System.Drawing.Point(146, 7)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(273, 21)
        Me.ComboBox1.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 18)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Verbindertyp:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 304)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(876, 197)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(868, 171)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Verbinderanordnung"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(862, 165)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(868, 171)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Schubdeckungslinie"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(183, 166)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 32)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Traeger berechnen!"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Bisque
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(357, 166)
        Me.Label33.MinimumSize = New System.Drawing.Size(155, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(155, 32)
        Me.Label33.TabIndex = 6
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(372, 151)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(123, 13)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "aktuelle Verbinderanzahl"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(9, 166)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(168, 32)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "symmetrische Anordnung"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(287, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 113)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auflagerausbildung"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 88)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(184, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Auflager rechts über Betgonplatte"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Auflager links über Betonplatte"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "Auflager rechts mit 90° Schraubung"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = "Auflager links mit 90° Schraubung"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(533, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(343, 217)
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(273, 113)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Verbinderanordnung in Querrichtung"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(9, 76)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(237, 17)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "brandschutzoptimiert in Trägermitte anordnen"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(9, 53)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(199, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "in Querrichtung gleichmäßig verteilen"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(183, 20)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(81, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(134, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Anzahl der Verbinderreihen"
        '
        'ImageList_Smileys
        '
        Me.ImageList_Smileys.ImageStream = CType(resources.GetObject("ImageList_Smileys.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Smileys.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Smileys.Images.SetKeyName(0, "Nachweis_ok.png")
        Me.ImageList_Smileys.Images.SetKeyName(1, "Nachweis_false.png")
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.Filter = "HBV Dateien (*.hbv)|*.hbv|Alle Dateien (*.*)|*.*"
        '
        'SaveFileDlg
        '
        Me.SaveFileDlg.Filter = "HBV Dateien (*.hbv)|*.hbv|Alle Dateien (*.*)|*.*"
        '
        'SaveFileDialog_dxf
        '
        Me.SaveFileDialog_dxf.Filter = "DXF  (*.dxf)|*.dxf|Alle Dateien (*.*)|*.*"
        Me.SaveFileDialog_dxf.Title = "Export to DXF"
        '
        'ImageList_Deckentypen
        '
        Me.ImageList_Deckentypen.ImageStream = CType(resources.GetObject("ImageList_Deckentypen.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Deckentypen.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Deckentypen.Images.SetKeyName(0, "001_OffeneHolzbalkendecke.bmp")
        Me.ImageList_Deckentypen.Images.SetKeyName(1, "002_GeschlMitEinschub.bmp")
        Me.ImageList_Deckentypen.Images.SetKeyName(2, "002_GeschlMitEinschub.bmp")
        Me.ImageList_Deckentypen.Images.SetKeyName(3, "003_MassivHolzDecke.bmp")
        '
        'ImageList_Aufbau
        '
        Me.ImageList_Aufbau.ImageStream = CType(resources.GetObject("ImageList_Aufbau.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Aufbau.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Aufbau.Images.SetKeyName(0, "000_Raw.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(1, "001_50Est40Miwo.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(2, "003_25Gipsfa20HoWeichfa.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(3, "002_50Est20Eps.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(4, "003_25Gipsfa20HoWeichfa.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(5, "004_50Est30Miwo20Eps.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(6, "005_22HoWerkStoff20HoWeichfa.bmp")
        Me.ImageList_Aufbau.Images.SetKeyName(7, "006_40Trockenestr.bmp")
        '
        'Btn_update
        '
        Me.Btn_update.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_update.Location = New System.Drawing.Point(212, 1)
        Me.Btn_update.Name = "Btn_update"
        Me.Btn_update.Size = New System.Drawing.Size(176, 23)
        Me.Btn_update.TabIndex = 4
        Me.Btn_update.Text = "Update"
        Me.Btn_update.UseVisualStyleBackColor = False
        '
        'EtaPanel2
        '
        Me.EtaPanel2.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel2.Caption = Nothing
        Me.EtaPanel2.Location = New System.Drawing.Point(12, 223)
        Me.EtaPanel2.Name = "EtaPanel2"
        Me.EtaPanel2.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel2.TabIndex = 34
        Me.EtaPanel2.Value = 0
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 600)
        Me.ClientSize = New System.Drawing.Size(913, 680)
        Me.Controls.Add(Me.Btn_update)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Lbl_System_Bemessungsnorm)
        Me.Controls.Add(Me.Lbl_Bemessungsnorm_Label)
        Me.Controls.Add(Me.MenuStrip_Main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HBV 5.0 - Berechnung von Holz-Beton-Verbundträgern"
        Me.MenuStrip_Main.ResumeLayout(false)
        Me.MenuStrip_Main.PerformLayout
        Me.TabControl.ResumeLayout(false)
        Me.TabPage_System.ResumeLayout(false)
        Me.TabPage_System.PerformLayout
        Me.Gbx_Durchbiegungsbeschraenkung.ResumeLayout(false)
        Me.Gbx_Durchbiegungsbeschraenkung.PerformLayout
        Me.Gbx_Betonquerschnitt.ResumeLayout(false)
        Me.Gbx_Betonquerschnitt.PerformLayout
        Me.Gbx_Holzquerschnitt.ResumeLayout(false)
        Me.Gbx_Holzquerschnitt.PerformLayout
        CType(Me.PicBox_System_DippelbaumNummer,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_System_Dippelbaum,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        Me.Gbx_Innenauflager.ResumeLayout(false)
        Me.Gbx_Innenauflager.PerformLayout
        Me.Gbx_Traegergeometrie.ResumeLayout(false)
        Me.Gbx_Traegergeometrie.PerformLayout
        CType(Me.PicBox_SystemQuerschnitt,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_System,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Belastung.ResumeLayout(false)
        Me.TabPage_Belastung.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        CType(Me.DataGridView_Belastung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_Belastung,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Biegezug.ResumeLayout(false)
        Me.TabPage_Biegezug.PerformLayout
        Me.GrpBox_Bewehrung_Biegezugbereich.ResumeLayout(false)
        Me.GrpBox_Bewehrung_Biegezugbereich.PerformLayout
        Me.GroupBox_Stuetzbewehrung.ResumeLayout(false)
        Me.GroupBox_Stuetzbewehrung.PerformLayout
        CType(Me.DGV_BrandschutzStb,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_LegendeStb,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Verbinderanordnung.ResumeLayout(false)
        Me.TabPage_Verbinderanordnung.PerformLayout
        CType(Me.Verbinderanordnung_PicBox_Iteration,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_Schubdeckung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_Verbinderanordnung,System.ComponentModel.ISupportInitialize).EndInit
        Me.ContextMenuStrip_DXF.ResumeLayout(false)
        CType(Me.NumUp10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp09,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp08,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp07,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp06,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp05,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp04,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp03,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp02,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumUp01,System.ComponentModel.ISupportInitialize).EndInit
        Me.Gbx_Verbinder_Auflager.ResumeLayout(false)
        Me.Gbx_Verbinder_Auflager.PerformLayout
        CType(Me.PictureBox_Verbinder_Queschnitt,System.ComponentModel.ISupportInitialize).EndInit
        Me.Gbx_Verbinderandordung_Querrichtung.ResumeLayout(false)
        Me.Gbx_Verbinderandordung_Querrichtung.PerformLayout
        Me.TabPage_Brandschutz.ResumeLayout(false)
        Me.TabPage_Brandschutz.PerformLayout
        Me.GroupBox_BS_Kennwerte.ResumeLayout(false)
        Me.GroupBox_BS_Kennwerte.PerformLayout
        CType(Me.PictureBox_BS_Schubdeckung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_BS_ideellerRestquerschnitt,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Tragfaehigkeit.ResumeLayout(false)
        Me.TableLayoutPanel.ResumeLayout(false)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.ResumeLayout(false)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.PerformLayout
        Me.GroupBox_Tragfaehigkeit_Auslastung.ResumeLayout(false)
        Me.GroupBox_Tragfaehigkeit_Auslastung.PerformLayout
        CType(Me.TrackBar_Position,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Gebrauchstauglichkeit.ResumeLayout(false)
        Me.GroupBoxSchwingungsnachweis.ResumeLayout(false)
        Me.GroupBoxSchwingungsnachweis.PerformLayout
        CType(Me.PictureBox_SmileySchwingungImpuls,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_SmileySchwingungEinzelkraft,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_SmileySchwingungEigenfrequenz,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_SmileySchwingungDurchbiegung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox5,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.ResumeLayout(false)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.PerformLayout
        Me.TabPage_Stahlbeton.ResumeLayout(false)
        Me.TabPage_Stahlbeton.PerformLayout
        Me.GrpBox_Bewehrungswahl.ResumeLayout(false)
        Me.GrpBox_Bewehrungswahl.PerformLayout
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.ResumeLayout(false)
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.PerformLayout
        CType(Me.PictureBox_SkizzeStb,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_LegendeStahlbeton,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Schallschutz.ResumeLayout(false)
        Me.TabPage_Schallschutz.PerformLayout
        CType(Me.PicBox_SS_Aufbau,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicBox_SS_Typ,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox_SS_Eingabe.ResumeLayout(false)
        Me.GroupBox_SS_Eingabe.PerformLayout
        Me.TabPage_Ausgabe.ResumeLayout(false)
        Me.GroupBox_ZuDruckendeElemente.ResumeLayout(false)
        Me.GroupBox_ZuDruckendeElemente.PerformLayout
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.ResumeLayout(false)
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.PerformLayout
        Me.GroupBox_DrucklisteTragfaehigkeit.ResumeLayout(false)
        Me.GroupBox_DrucklisteTragfaehigkeit.PerformLayout
        Me.GrpBox_Ausgabe_Seitenkopf.ResumeLayout(false)
        Me.GrpBox_Ausgabe_Seitenkopf.PerformLayout
        CType(Me.PictureBox_Firmenlogo,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage_Info.ResumeLayout(false)
        CType(Me.NumericUpDown1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDown10,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
