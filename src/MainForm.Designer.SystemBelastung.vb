Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'Lbl_Durchbiegungsbegrenzung_Perm
        '
        Lbl_Durchbiegungsbegrenzung_Perm.Location = New System.Drawing.Point(66, 43)
        Lbl_Durchbiegungsbegrenzung_Perm.Name = "Lbl_Durchbiegungsbegrenzung_Perm"
        Lbl_Durchbiegungsbegrenzung_Perm.Size = New System.Drawing.Size(55, 13)
        Lbl_Durchbiegungsbegrenzung_Perm.TabIndex = 7
        Lbl_Durchbiegungsbegrenzung_Perm.Text = "w(fin)-w(0)"
        '
        'Lbl_Durchbiegungsbegrenzung_Rare1
        '
        Lbl_Durchbiegungsbegrenzung_Rare1.AutoSize = True
        Lbl_Durchbiegungsbegrenzung_Rare1.Location = New System.Drawing.Point(66, 20)
        Lbl_Durchbiegungsbegrenzung_Rare1.Name = "Lbl_Durchbiegungsbegrenzung_Rare1"
        Lbl_Durchbiegungsbegrenzung_Rare1.Size = New System.Drawing.Size(48, 13)
        Lbl_Durchbiegungsbegrenzung_Rare1.TabIndex = 6
        Lbl_Durchbiegungsbegrenzung_Rare1.Text = "w(Q,inst)"
        '
        'ComboBox_DurchbiegungsbegrenzungPerm
        '
        ComboBox_DurchbiegungsbegrenzungPerm.FormattingEnabled = True
        ComboBox_DurchbiegungsbegrenzungPerm.Items.AddRange(New Object() {"50", "100", "150", "200", "250", "300", "350", "400", "450", "500", "1000"})
        ComboBox_DurchbiegungsbegrenzungPerm.Location = New System.Drawing.Point(169, 40)
        ComboBox_DurchbiegungsbegrenzungPerm.Name = "ComboBox_DurchbiegungsbegrenzungPerm"
        ComboBox_DurchbiegungsbegrenzungPerm.Size = New System.Drawing.Size(70, 21)
        ComboBox_DurchbiegungsbegrenzungPerm.TabIndex = 5
        ComboBox_DurchbiegungsbegrenzungPerm.Text = "200"
        '
        'ComboBox_DurchbiegungsbegrenzungRare1
        '
        ComboBox_DurchbiegungsbegrenzungRare1.FormattingEnabled = True
        ComboBox_DurchbiegungsbegrenzungRare1.Items.AddRange(New Object() {"50", "100", "150", "200", "250", "300", "350", "400", "450", "500", "1000"})
        ComboBox_DurchbiegungsbegrenzungRare1.Location = New System.Drawing.Point(169, 16)
        ComboBox_DurchbiegungsbegrenzungRare1.Name = "ComboBox_DurchbiegungsbegrenzungRare1"
        ComboBox_DurchbiegungsbegrenzungRare1.Size = New System.Drawing.Size(70, 21)
        ComboBox_DurchbiegungsbegrenzungRare1.TabIndex = 4
        ComboBox_DurchbiegungsbegrenzungRare1.Text = "300"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(141, 43)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(22, 13)
        Label39.TabIndex = 3
        Label39.Text = "X /"
        '
        'Label38
        '
        Label38.AutoSize = True
        Label38.Location = New System.Drawing.Point(141, 19)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(22, 13)
        Label38.TabIndex = 2
        Label38.Text = "X /"
        '
        'Lbl_DurchbiegungsbegrenzungPerm
        '
        Lbl_DurchbiegungsbegrenzungPerm.AutoSize = True
        Lbl_DurchbiegungsbegrenzungPerm.Location = New System.Drawing.Point(16, 43)
        Lbl_DurchbiegungsbegrenzungPerm.Name = "Lbl_DurchbiegungsbegrenzungPerm"
        Lbl_DurchbiegungsbegrenzungPerm.Size = New System.Drawing.Size(49, 13)
        Lbl_DurchbiegungsbegrenzungPerm.TabIndex = 1
        Lbl_DurchbiegungsbegrenzungPerm.Text = "Ed,perm:"
        '
        'Lbl_DurchbiegungsbegrenzungRare
        '
        Lbl_DurchbiegungsbegrenzungRare.AutoSize = True
        Lbl_DurchbiegungsbegrenzungRare.Location = New System.Drawing.Point(16, 20)
        Lbl_DurchbiegungsbegrenzungRare.Name = "Lbl_DurchbiegungsbegrenzungRare"
        Lbl_DurchbiegungsbegrenzungRare.Size = New System.Drawing.Size(44, 13)
        Lbl_DurchbiegungsbegrenzungRare.TabIndex = 0
        Lbl_DurchbiegungsbegrenzungRare.Text = "Ed,rare:"
        '
        'Gbx_Betonquerschnitt
        '
        Gbx_Betonquerschnitt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Gbx_Betonquerschnitt.Controls.Add(Cbx_System_Beton_Materialnorm)
        Gbx_Betonquerschnitt.Controls.Add(Lbl_System_Beton_Materialnorm)
        Gbx_Betonquerschnitt.Controls.Add(Label10)
        Gbx_Betonquerschnitt.Controls.Add(Tbx_System_Plattendicke)
        Gbx_Betonquerschnitt.Controls.Add(Cbx_System_FestigkeitsklasseBeton)
        Gbx_Betonquerschnitt.Controls.Add(Lbl_System_Pattendicke)
        Gbx_Betonquerschnitt.Controls.Add(Lbl_System_FestigkeitsklasseBeton)
        Gbx_Betonquerschnitt.Location = New System.Drawing.Point(9, 521)
        Gbx_Betonquerschnitt.Name = "Gbx_Betonquerschnitt"
        Gbx_Betonquerschnitt.Size = New System.Drawing.Size(402, 76)
        Gbx_Betonquerschnitt.TabIndex = 7
        Gbx_Betonquerschnitt.TabStop = False
        Gbx_Betonquerschnitt.Text = "Betonquerschnitt"
        '
        'Cbx_System_Beton_Materialnorm
        '
        Cbx_System_Beton_Materialnorm.FormattingEnabled = True
        Cbx_System_Beton_Materialnorm.Location = New System.Drawing.Point(10, 36)
        Cbx_System_Beton_Materialnorm.Name = "Cbx_System_Beton_Materialnorm"
        Cbx_System_Beton_Materialnorm.Size = New System.Drawing.Size(122, 21)
        Cbx_System_Beton_Materialnorm.TabIndex = 6
        '
        'Lbl_System_Beton_Materialnorm
        '
        Lbl_System_Beton_Materialnorm.AutoSize = True
        Lbl_System_Beton_Materialnorm.Location = New System.Drawing.Point(7, 20)
        Lbl_System_Beton_Materialnorm.Name = "Lbl_System_Beton_Materialnorm"
        Lbl_System_Beton_Materialnorm.Size = New System.Drawing.Size(67, 13)
        Lbl_System_Beton_Materialnorm.TabIndex = 5
        Lbl_System_Beton_Materialnorm.Text = "Materialnorm"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(357, 40)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(21, 13)
        Label10.TabIndex = 4
        Label10.Text = "cm"
        '
        'Tbx_System_Plattendicke
        '
        Tbx_System_Plattendicke.Location = New System.Drawing.Point(288, 37)
        Tbx_System_Plattendicke.Name = "Tbx_System_Plattendicke"
        Tbx_System_Plattendicke.Size = New System.Drawing.Size(63, 20)
        Tbx_System_Plattendicke.TabIndex = 3
        Tbx_System_Plattendicke.Text = "7"
        Tbx_System_Plattendicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cbx_System_FestigkeitsklasseBeton
        '
        Cbx_System_FestigkeitsklasseBeton.FormattingEnabled = True
        Cbx_System_FestigkeitsklasseBeton.Items.AddRange(New Object() {"C20/25", "C25/30", "C30/35"})
        Cbx_System_FestigkeitsklasseBeton.Location = New System.Drawing.Point(165, 36)
        Cbx_System_FestigkeitsklasseBeton.Name = "Cbx_System_FestigkeitsklasseBeton"
        Cbx_System_FestigkeitsklasseBeton.Size = New System.Drawing.Size(95, 21)
        Cbx_System_FestigkeitsklasseBeton.TabIndex = 2
        '
        'Lbl_System_Pattendicke
        '
        Lbl_System_Pattendicke.AutoSize = True
        Lbl_System_Pattendicke.Location = New System.Drawing.Point(285, 20)
        Lbl_System_Pattendicke.Name = "Lbl_System_Pattendicke"
        Lbl_System_Pattendicke.Size = New System.Drawing.Size(66, 13)
        Lbl_System_Pattendicke.TabIndex = 1
        Lbl_System_Pattendicke.Text = "Plattendicke"
        '
        'Lbl_System_FestigkeitsklasseBeton
        '
        Lbl_System_FestigkeitsklasseBeton.AutoSize = True
        Lbl_System_FestigkeitsklasseBeton.Location = New System.Drawing.Point(162, 20)
        Lbl_System_FestigkeitsklasseBeton.Name = "Lbl_System_FestigkeitsklasseBeton"
        Lbl_System_FestigkeitsklasseBeton.Size = New System.Drawing.Size(87, 13)
        Lbl_System_FestigkeitsklasseBeton.TabIndex = 0
        Lbl_System_FestigkeitsklasseBeton.Text = "Festigkeitsklasse"
        '
        'Gbx_Holzquerschnitt
        '
        Gbx_Holzquerschnitt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_Material_Hinweise)
        Gbx_Holzquerschnitt.Controls.Add(PicBox_System_DippelbaumNummer)
        Gbx_Holzquerschnitt.Controls.Add(PicBox_System_Dippelbaum)
        Gbx_Holzquerschnitt.Controls.Add(PictureBox3)
        Gbx_Holzquerschnitt.Controls.Add(PictureBox2)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_DippelRadiusEinheit)
        Gbx_Holzquerschnitt.Controls.Add(Label8)
        Gbx_Holzquerschnitt.Controls.Add(Label7)
        Gbx_Holzquerschnitt.Controls.Add(Tbx_System_Radius)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_Radius)
        Gbx_Holzquerschnitt.Controls.Add(Tbx_System_Balkenhoehe)
        Gbx_Holzquerschnitt.Controls.Add(Tbx_System_Balkenbreite)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_Balkenhoehe)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_Balkenbreite)
        Gbx_Holzquerschnitt.Controls.Add(RadioBtn_System_Dippelbaum)
        Gbx_Holzquerschnitt.Controls.Add(RadioBtn_System_Rechteckquerschnitt)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_Festigkeitsklasse)
        Gbx_Holzquerschnitt.Controls.Add(Cbx_System_Festigkeitsklasse)
        Gbx_Holzquerschnitt.Controls.Add(Lbl_System_Materialnorm)
        Gbx_Holzquerschnitt.Controls.Add(Cbx_System_Materialnorm)
        Gbx_Holzquerschnitt.Location = New System.Drawing.Point(7, 405)
        Gbx_Holzquerschnitt.Name = "Gbx_Holzquerschnitt"
        Gbx_Holzquerschnitt.Size = New System.Drawing.Size(868, 110)
        Gbx_Holzquerschnitt.TabIndex = 6
        Gbx_Holzquerschnitt.TabStop = False
        Gbx_Holzquerschnitt.Text = "Holzquerschnitt"
        '
        'Lbl_System_Material_Hinweise
        '
        Lbl_System_Material_Hinweise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_System_Material_Hinweise.Location = New System.Drawing.Point(128, 87)
        Lbl_System_Material_Hinweise.Name = "Lbl_System_Material_Hinweise"
        Lbl_System_Material_Hinweise.Size = New System.Drawing.Size(357, 19)
        Lbl_System_Material_Hinweise.TabIndex = 20
        '
        'PicBox_System_DippelbaumNummer
        '
        PicBox_System_DippelbaumNummer.Image = Global.BradaVan.Hbv.My.Resources.Resources.number_3
        PicBox_System_DippelbaumNummer.Location = New System.Drawing.Point(602, 31)
        PicBox_System_DippelbaumNummer.Name = "PicBox_System_DippelbaumNummer"
        PicBox_System_DippelbaumNummer.Size = New System.Drawing.Size(23, 26)
        PicBox_System_DippelbaumNummer.TabIndex = 19
        PicBox_System_DippelbaumNummer.TabStop = False
        PicBox_System_DippelbaumNummer.Visible = False
        '
        'PicBox_System_Dippelbaum
        '
        PicBox_System_Dippelbaum.Image = Global.BradaVan.Hbv.My.Resources.Resources.Dippelbaum
        PicBox_System_Dippelbaum.Location = New System.Drawing.Point(725, 11)
        PicBox_System_Dippelbaum.Name = "PicBox_System_Dippelbaum"
        PicBox_System_Dippelbaum.Size = New System.Drawing.Size(136, 94)
        PicBox_System_Dippelbaum.TabIndex = 18
        PicBox_System_Dippelbaum.TabStop = False
        PicBox_System_Dippelbaum.Visible = False
        '
        'PictureBox3
        '
        PictureBox3.Image = Global.BradaVan.Hbv.My.Resources.Resources.number_2
        PictureBox3.Location = New System.Drawing.Point(410, 56)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(23, 26)
        PictureBox3.TabIndex = 17
        PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        PictureBox2.Image = Global.BradaVan.Hbv.My.Resources.Resources.number_1
        PictureBox2.Location = New System.Drawing.Point(410, 33)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New System.Drawing.Size(23, 26)
        PictureBox2.TabIndex = 16
        PictureBox2.TabStop = False
        '
        'Lbl_System_DippelRadiusEinheit
        '
        Lbl_System_DippelRadiusEinheit.AutoSize = True
        Lbl_System_DippelRadiusEinheit.Enabled = False
        Lbl_System_DippelRadiusEinheit.Location = New System.Drawing.Point(694, 37)
        Lbl_System_DippelRadiusEinheit.Name = "Lbl_System_DippelRadiusEinheit"
        Lbl_System_DippelRadiusEinheit.Size = New System.Drawing.Size(21, 13)
        Lbl_System_DippelRadiusEinheit.TabIndex = 14
        Lbl_System_DippelRadiusEinheit.Text = "cm"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(507, 64)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(21, 13)
        Label8.TabIndex = 13
        Label8.Text = "cm"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(507, 37)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(21, 13)
        Label7.TabIndex = 12
        Label7.Text = "cm"
        '
        'Tbx_System_Radius
        '
        Tbx_System_Radius.Enabled = False
        Tbx_System_Radius.Location = New System.Drawing.Point(631, 34)
        Tbx_System_Radius.Name = "Tbx_System_Radius"
        Tbx_System_Radius.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Radius.TabIndex = 11
        Tbx_System_Radius.Text = "8"
        Tbx_System_Radius.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_System_Radius
        '
        Lbl_System_Radius.AutoSize = True
        Lbl_System_Radius.Enabled = False
        Lbl_System_Radius.Location = New System.Drawing.Point(541, 37)
        Lbl_System_Radius.Name = "Lbl_System_Radius"
        Lbl_System_Radius.Size = New System.Drawing.Size(40, 13)
        Lbl_System_Radius.TabIndex = 10
        Lbl_System_Radius.Text = "Radius"
        '
        'Tbx_System_Balkenhoehe
        '
        Tbx_System_Balkenhoehe.Location = New System.Drawing.Point(439, 61)
        Tbx_System_Balkenhoehe.Name = "Tbx_System_Balkenhoehe"
        Tbx_System_Balkenhoehe.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Balkenhoehe.TabIndex = 9
        Tbx_System_Balkenhoehe.Text = "22"
        Tbx_System_Balkenhoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_System_Balkenbreite
        '
        Tbx_System_Balkenbreite.Location = New System.Drawing.Point(439, 34)
        Tbx_System_Balkenbreite.Name = "Tbx_System_Balkenbreite"
        Tbx_System_Balkenbreite.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Balkenbreite.TabIndex = 8
        Tbx_System_Balkenbreite.Text = "12"
        Tbx_System_Balkenbreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_System_Balkenhoehe
        '
        Lbl_System_Balkenhoehe.AutoSize = True
        Lbl_System_Balkenhoehe.Location = New System.Drawing.Point(297, 64)
        Lbl_System_Balkenhoehe.Name = "Lbl_System_Balkenhoehe"
        Lbl_System_Balkenhoehe.Size = New System.Drawing.Size(64, 13)
        Lbl_System_Balkenhoehe.TabIndex = 7
        Lbl_System_Balkenhoehe.Text = "Balkenhöhe"
        '
        'Lbl_System_Balkenbreite
        '
        Lbl_System_Balkenbreite.AutoSize = True
        Lbl_System_Balkenbreite.Location = New System.Drawing.Point(297, 37)
        Lbl_System_Balkenbreite.Name = "Lbl_System_Balkenbreite"
        Lbl_System_Balkenbreite.Size = New System.Drawing.Size(66, 13)
        Lbl_System_Balkenbreite.TabIndex = 6
        Lbl_System_Balkenbreite.Text = "Balkenbreite"
        '
        'RadioBtn_System_Dippelbaum
        '
        RadioBtn_System_Dippelbaum.AutoSize = True
        RadioBtn_System_Dippelbaum.Location = New System.Drawing.Point(544, 10)
        RadioBtn_System_Dippelbaum.Name = "RadioBtn_System_Dippelbaum"
        RadioBtn_System_Dippelbaum.Size = New System.Drawing.Size(81, 17)
        RadioBtn_System_Dippelbaum.TabIndex = 5
        RadioBtn_System_Dippelbaum.Text = "Dippelbaum"
        RadioBtn_System_Dippelbaum.UseVisualStyleBackColor = True
        '
        'RadioBtn_System_Rechteckquerschnitt
        '
        RadioBtn_System_Rechteckquerschnitt.AutoSize = True
        RadioBtn_System_Rechteckquerschnitt.Checked = True
        RadioBtn_System_Rechteckquerschnitt.Location = New System.Drawing.Point(292, 10)
        RadioBtn_System_Rechteckquerschnitt.Name = "RadioBtn_System_Rechteckquerschnitt"
        RadioBtn_System_Rechteckquerschnitt.Size = New System.Drawing.Size(124, 17)
        RadioBtn_System_Rechteckquerschnitt.TabIndex = 4
        RadioBtn_System_Rechteckquerschnitt.TabStop = True
        RadioBtn_System_Rechteckquerschnitt.Text = "Rechteckquerschnitt"
        RadioBtn_System_Rechteckquerschnitt.UseVisualStyleBackColor = True
        '
        'Lbl_System_Festigkeitsklasse
        '
        Lbl_System_Festigkeitsklasse.AutoSize = True
        Lbl_System_Festigkeitsklasse.Location = New System.Drawing.Point(6, 64)
        Lbl_System_Festigkeitsklasse.Name = "Lbl_System_Festigkeitsklasse"
        Lbl_System_Festigkeitsklasse.Size = New System.Drawing.Size(87, 13)
        Lbl_System_Festigkeitsklasse.TabIndex = 3
        Lbl_System_Festigkeitsklasse.Text = "Festigkeitsklasse"
        '
        'Cbx_System_Festigkeitsklasse
        '
        Cbx_System_Festigkeitsklasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Cbx_System_Festigkeitsklasse.FormattingEnabled = True
        Cbx_System_Festigkeitsklasse.Items.AddRange(New Object() {"C24", "C27", "C30", "C35", "C40", "C45", "C50"})
        Cbx_System_Festigkeitsklasse.Location = New System.Drawing.Point(164, 61)
        Cbx_System_Festigkeitsklasse.Name = "Cbx_System_Festigkeitsklasse"
        Cbx_System_Festigkeitsklasse.Size = New System.Drawing.Size(110, 21)
        Cbx_System_Festigkeitsklasse.TabIndex = 2
        Cbx_System_Festigkeitsklasse.Tag = ""
        Cbx_System_Festigkeitsklasse.Text = "C24"
        '
        'Lbl_System_Materialnorm
        '
        Lbl_System_Materialnorm.AutoSize = True
        Lbl_System_Materialnorm.Location = New System.Drawing.Point(6, 37)
        Lbl_System_Materialnorm.Name = "Lbl_System_Materialnorm"
        Lbl_System_Materialnorm.Size = New System.Drawing.Size(67, 13)
        Lbl_System_Materialnorm.TabIndex = 1
        Lbl_System_Materialnorm.Text = "Materialnorm"
        '
        'Cbx_System_Materialnorm
        '
        Cbx_System_Materialnorm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Cbx_System_Materialnorm.FormattingEnabled = True
        Cbx_System_Materialnorm.Location = New System.Drawing.Point(164, 34)
        Cbx_System_Materialnorm.Name = "Cbx_System_Materialnorm"
        Cbx_System_Materialnorm.Size = New System.Drawing.Size(110, 21)
        Cbx_System_Materialnorm.TabIndex = 0
        '
        'Gbx_Innenauflager
        '
        Gbx_Innenauflager.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Gbx_Innenauflager.Controls.Add(Lbl_System_Abspriessung)
        Gbx_Innenauflager.Controls.Add(RadioBtn_System_BalkenNichtAbgespriesst)
        Gbx_Innenauflager.Controls.Add(RadioBtn_System_BalkenAbgespriesst)
        Gbx_Innenauflager.Controls.Add(Label6)
        Gbx_Innenauflager.Controls.Add(Tbx_System_Innenlager2)
        Gbx_Innenauflager.Controls.Add(CheckBox_System_Innenlager2)
        Gbx_Innenauflager.Controls.Add(Label5)
        Gbx_Innenauflager.Controls.Add(Tbx_System_Innenlager1)
        Gbx_Innenauflager.Controls.Add(CheckBox_System_Innenlager1)
        Gbx_Innenauflager.Location = New System.Drawing.Point(571, 289)
        Gbx_Innenauflager.Name = "Gbx_Innenauflager"
        Gbx_Innenauflager.Size = New System.Drawing.Size(304, 110)
        Gbx_Innenauflager.TabIndex = 5
        Gbx_Innenauflager.TabStop = False
        Gbx_Innenauflager.Text = "Innenauflager"
        '
        'Lbl_System_Abspriessung
        '
        Lbl_System_Abspriessung.AutoSize = True
        Lbl_System_Abspriessung.Location = New System.Drawing.Point(3, 67)
        Lbl_System_Abspriessung.Name = "Lbl_System_Abspriessung"
        Lbl_System_Abspriessung.Size = New System.Drawing.Size(137, 13)
        Lbl_System_Abspriessung.TabIndex = 8
        Lbl_System_Abspriessung.Text = "System währen Betonage..."
        '
        'RadioBtn_System_BalkenNichtAbgespriesst
        '
        RadioBtn_System_BalkenNichtAbgespriesst.AutoSize = True
        RadioBtn_System_BalkenNichtAbgespriesst.Location = New System.Drawing.Point(162, 86)
        RadioBtn_System_BalkenNichtAbgespriesst.Name = "RadioBtn_System_BalkenNichtAbgespriesst"
        RadioBtn_System_BalkenNichtAbgespriesst.Size = New System.Drawing.Size(100, 17)
        RadioBtn_System_BalkenNichtAbgespriesst.TabIndex = 7
        RadioBtn_System_BalkenNichtAbgespriesst.Text = "nicht unterstützt"
        RadioBtn_System_BalkenNichtAbgespriesst.UseVisualStyleBackColor = True
        '
        'RadioBtn_System_BalkenAbgespriesst
        '
        RadioBtn_System_BalkenAbgespriesst.AutoSize = True
        RadioBtn_System_BalkenAbgespriesst.Checked = True
        RadioBtn_System_BalkenAbgespriesst.Location = New System.Drawing.Point(6, 86)
        RadioBtn_System_BalkenAbgespriesst.Name = "RadioBtn_System_BalkenAbgespriesst"
        RadioBtn_System_BalkenAbgespriesst.Size = New System.Drawing.Size(74, 17)
        RadioBtn_System_BalkenAbgespriesst.TabIndex = 6
        RadioBtn_System_BalkenAbgespriesst.TabStop = True
        RadioBtn_System_BalkenAbgespriesst.Text = "unterstützt"
        RadioBtn_System_BalkenAbgespriesst.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(277, 45)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(15, 13)
        Label6.TabIndex = 5
        Label6.Text = "m"
        '
        'Tbx_System_Innenlager2
        '
        Tbx_System_Innenlager2.Enabled = False
        Tbx_System_Innenlager2.Location = New System.Drawing.Point(208, 42)
        Tbx_System_Innenlager2.Name = "Tbx_System_Innenlager2"
        Tbx_System_Innenlager2.Size = New System.Drawing.Size(63, 20)
        Tbx_System_Innenlager2.TabIndex = 4
        Tbx_System_Innenlager2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox_System_Innenlager2
        '
        CheckBox_System_Innenlager2.AutoSize = True
        CheckBox_System_Innenlager2.Location = New System.Drawing.Point(6, 44)
        CheckBox_System_Innenlager2.Name = "CheckBox_System_Innenlager2"
        CheckBox_System_Innenlager2.Size = New System.Drawing.Size(120, 17)
        CheckBox_System_Innenlager2.TabIndex = 3
        CheckBox_System_Innenlager2.Text = "2. Innenauflager bei"
        CheckBox_System_Innenlager2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(277, 21)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(15, 13)
        Label5.TabIndex = 2
        Label5.Text = "m"
        '
        'Tbx_System_Innenlager1
        '
        Tbx_System_Innenlager1.Enabled = False
        Tbx_System_Innenlager1.Location = New System.Drawing.Point(208, 18)
        Tbx_System_Innenlager1.Name = "Tbx_System_Innenlager1"
        Tbx_System_Innenlager1.Size = New System.Drawing.Size(63, 20)
        Tbx_System_Innenlager1.TabIndex = 1
        Tbx_System_Innenlager1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox_System_Innenlager1
        '
        CheckBox_System_Innenlager1.AutoSize = True
        CheckBox_System_Innenlager1.Location = New System.Drawing.Point(6, 20)
        CheckBox_System_Innenlager1.Name = "CheckBox_System_Innenlager1"
        CheckBox_System_Innenlager1.Size = New System.Drawing.Size(120, 17)
        CheckBox_System_Innenlager1.TabIndex = 0
        CheckBox_System_Innenlager1.Text = "1. Innenauflager bei"
        CheckBox_System_Innenlager1.UseVisualStyleBackColor = True
        '
        'Gbx_Traegergeometrie
        '
        Gbx_Traegergeometrie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Gbx_Traegergeometrie.Controls.Add(Label44)
        Gbx_Traegergeometrie.Controls.Add(Tbx_System_Holzwichte)
        Gbx_Traegergeometrie.Controls.Add(Lbl_System_Holzwichte)
        Gbx_Traegergeometrie.Controls.Add(Cbx_System_Nkl)
        Gbx_Traegergeometrie.Controls.Add(Lbl_System_Nkl)
        Gbx_Traegergeometrie.Controls.Add(Label3)
        Gbx_Traegergeometrie.Controls.Add(Tbx_System_Schalungswichte)
        Gbx_Traegergeometrie.Controls.Add(Label4)
        Gbx_Traegergeometrie.Controls.Add(Tbx_System_Schalungsdicke)
        Gbx_Traegergeometrie.Controls.Add(Lbl_System_Schalungswichte)
        Gbx_Traegergeometrie.Controls.Add(Lbl_System_Schalungsdicke)
        Gbx_Traegergeometrie.Controls.Add(Label2)
        Gbx_Traegergeometrie.Controls.Add(Tbx_System_Achsabstand)
        Gbx_Traegergeometrie.Controls.Add(Label1)
        Gbx_Traegergeometrie.Controls.Add(Tbx_System_Stuetzweite)
        Gbx_Traegergeometrie.Controls.Add(Lbl_System_Achsabstand)
        Gbx_Traegergeometrie.Controls.Add(Lbl_System_Stuetzweite)
        Gbx_Traegergeometrie.Location = New System.Drawing.Point(6, 289)
        Gbx_Traegergeometrie.Name = "Gbx_Traegergeometrie"
        Gbx_Traegergeometrie.Size = New System.Drawing.Size(558, 110)
        Gbx_Traegergeometrie.TabIndex = 4
        Gbx_Traegergeometrie.TabStop = False
        Gbx_Traegergeometrie.Text = "Trägergeometrie"
        '
        'Label44
        '
        Label44.AutoSize = True
        Label44.Location = New System.Drawing.Point(518, 74)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(37, 13)
        Label44.TabIndex = 16
        Label44.Text = "kN/m³"
        '
        'Tbx_System_Holzwichte
        '
        Tbx_System_Holzwichte.Location = New System.Drawing.Point(449, 71)
        Tbx_System_Holzwichte.Name = "Tbx_System_Holzwichte"
        Tbx_System_Holzwichte.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Holzwichte.TabIndex = 15
        Tbx_System_Holzwichte.Text = "5"
        Tbx_System_Holzwichte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_System_Holzwichte
        '
        Lbl_System_Holzwichte.AutoSize = True
        Lbl_System_Holzwichte.Location = New System.Drawing.Point(276, 74)
        Lbl_System_Holzwichte.Name = "Lbl_System_Holzwichte"
        Lbl_System_Holzwichte.Size = New System.Drawing.Size(59, 13)
        Lbl_System_Holzwichte.TabIndex = 14
        Lbl_System_Holzwichte.Text = "Holzwichte"
        '
        'Cbx_System_Nkl
        '
        Cbx_System_Nkl.FormattingEnabled = True
        Cbx_System_Nkl.Items.AddRange(New Object() {"1", "2"})
        Cbx_System_Nkl.Location = New System.Drawing.Point(177, 70)
        Cbx_System_Nkl.Name = "Cbx_System_Nkl"
        Cbx_System_Nkl.Size = New System.Drawing.Size(62, 21)
        Cbx_System_Nkl.TabIndex = 13
        Cbx_System_Nkl.Text = "1"
        '
        'Lbl_System_Nkl
        '
        Lbl_System_Nkl.AutoSize = True
        Lbl_System_Nkl.Location = New System.Drawing.Point(6, 74)
        Lbl_System_Nkl.Name = "Lbl_System_Nkl"
        Lbl_System_Nkl.Size = New System.Drawing.Size(82, 13)
        Lbl_System_Nkl.TabIndex = 12
        Lbl_System_Nkl.Text = "Nutzungsklasse"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(517, 50)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(37, 13)
        Label3.TabIndex = 11
        Label3.Text = "kN/m³"
        '
        'Tbx_System_Schalungswichte
        '
        Tbx_System_Schalungswichte.Location = New System.Drawing.Point(449, 47)
        Tbx_System_Schalungswichte.Name = "Tbx_System_Schalungswichte"
        Tbx_System_Schalungswichte.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Schalungswichte.TabIndex = 10
        Tbx_System_Schalungswichte.Text = "5"
        Tbx_System_Schalungswichte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(517, 26)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(23, 13)
        Label4.TabIndex = 9
        Label4.Text = "mm"
        '
        'Tbx_System_Schalungsdicke
        '
        Tbx_System_Schalungsdicke.Location = New System.Drawing.Point(449, 23)
        Tbx_System_Schalungsdicke.Name = "Tbx_System_Schalungsdicke"
        Tbx_System_Schalungsdicke.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Schalungsdicke.TabIndex = 8
        Tbx_System_Schalungsdicke.Text = "0"
        Tbx_System_Schalungsdicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_System_Schalungswichte
        '
        Lbl_System_Schalungswichte.AutoSize = True
        Lbl_System_Schalungswichte.Location = New System.Drawing.Point(275, 50)
        Lbl_System_Schalungswichte.Name = "Lbl_System_Schalungswichte"
        Lbl_System_Schalungswichte.Size = New System.Drawing.Size(88, 13)
        Lbl_System_Schalungswichte.TabIndex = 7
        Lbl_System_Schalungswichte.Text = "Schalungswichte"
        '
        'Lbl_System_Schalungsdicke
        '
        Lbl_System_Schalungsdicke.AutoSize = True
        Lbl_System_Schalungsdicke.Location = New System.Drawing.Point(275, 26)
        Lbl_System_Schalungsdicke.Name = "Lbl_System_Schalungsdicke"
        Lbl_System_Schalungsdicke.Size = New System.Drawing.Size(83, 13)
        Lbl_System_Schalungsdicke.TabIndex = 6
        Lbl_System_Schalungsdicke.Text = "Schalungsdicke"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(245, 50)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(15, 13)
        Label2.TabIndex = 5
        Label2.Text = "m"
        '
        'Tbx_System_Achsabstand
        '
        Tbx_System_Achsabstand.Location = New System.Drawing.Point(177, 47)
        Tbx_System_Achsabstand.Name = "Tbx_System_Achsabstand"
        Tbx_System_Achsabstand.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Achsabstand.TabIndex = 4
        Tbx_System_Achsabstand.Text = "1"
        Tbx_System_Achsabstand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(245, 26)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(15, 13)
        Label1.TabIndex = 3
        Label1.Text = "m"
        '
        'Tbx_System_Stuetzweite
        '
        Tbx_System_Stuetzweite.Location = New System.Drawing.Point(177, 23)
        Tbx_System_Stuetzweite.Name = "Tbx_System_Stuetzweite"
        Tbx_System_Stuetzweite.Size = New System.Drawing.Size(62, 20)
        Tbx_System_Stuetzweite.TabIndex = 2
        Tbx_System_Stuetzweite.TabStop = False
        Tbx_System_Stuetzweite.Text = "6"
        Tbx_System_Stuetzweite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_System_Achsabstand
        '
        Lbl_System_Achsabstand.AutoSize = True
        Lbl_System_Achsabstand.Location = New System.Drawing.Point(6, 50)
        Lbl_System_Achsabstand.Name = "Lbl_System_Achsabstand"
        Lbl_System_Achsabstand.Size = New System.Drawing.Size(69, 13)
        Lbl_System_Achsabstand.TabIndex = 1
        Lbl_System_Achsabstand.Text = "Achsabstand"
        '
        'Lbl_System_Stuetzweite
        '
        Lbl_System_Stuetzweite.AutoSize = True
        Lbl_System_Stuetzweite.Location = New System.Drawing.Point(6, 26)
        Lbl_System_Stuetzweite.Name = "Lbl_System_Stuetzweite"
        Lbl_System_Stuetzweite.Size = New System.Drawing.Size(103, 13)
        Lbl_System_Stuetzweite.TabIndex = 0
        Lbl_System_Stuetzweite.Text = "Träger-Gesamtlänge"
        '
        'Lbl_PicBox_SystemQuerschnitt
        '
        Lbl_PicBox_SystemQuerschnitt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Lbl_PicBox_SystemQuerschnitt.AutoSize = True
        Lbl_PicBox_SystemQuerschnitt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PicBox_SystemQuerschnitt.Location = New System.Drawing.Point(573, 9)
        Lbl_PicBox_SystemQuerschnitt.Name = "Lbl_PicBox_SystemQuerschnitt"
        Lbl_PicBox_SystemQuerschnitt.Size = New System.Drawing.Size(102, 20)
        Lbl_PicBox_SystemQuerschnitt.TabIndex = 3
        Lbl_PicBox_SystemQuerschnitt.Text = "Querschnitt"
        '
        'PicBox_SystemQuerschnitt
        '
        PicBox_SystemQuerschnitt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PicBox_SystemQuerschnitt.BackColor = System.Drawing.SystemColors.Window
        PicBox_SystemQuerschnitt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        PicBox_SystemQuerschnitt.Location = New System.Drawing.Point(572, 32)
        PicBox_SystemQuerschnitt.Name = "PicBox_SystemQuerschnitt"
        PicBox_SystemQuerschnitt.Size = New System.Drawing.Size(305, 251)
        PicBox_SystemQuerschnitt.TabIndex = 2
        PicBox_SystemQuerschnitt.TabStop = False
        '
        'Lbl_PicBox_System
        '
        Lbl_PicBox_System.AutoSize = True
        Lbl_PicBox_System.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PicBox_System.Location = New System.Drawing.Point(2, 9)
        Lbl_PicBox_System.Name = "Lbl_PicBox_System"
        Lbl_PicBox_System.Size = New System.Drawing.Size(119, 20)
        Lbl_PicBox_System.TabIndex = 1
        Lbl_PicBox_System.Text = "Trägeransicht"
        '
        'PicBox_System
        '
        PicBox_System.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PicBox_System.BackColor = System.Drawing.SystemColors.Window
        PicBox_System.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        PicBox_System.Location = New System.Drawing.Point(6, 32)
        PicBox_System.Name = "PicBox_System"
        PicBox_System.Size = New System.Drawing.Size(560, 251)
        PicBox_System.TabIndex = 0
        PicBox_System.TabStop = False
        '
        'TabPage_Belastung
        '
        TabPage_Belastung.Controls.Add(Lbl_Belastung_Hinweis_LF1)
        TabPage_Belastung.Controls.Add(Lbl_Belastung_HinweisMontage)
        TabPage_Belastung.Controls.Add(GroupBox3)
        TabPage_Belastung.Controls.Add(DataGridView_Belastung)
        TabPage_Belastung.Controls.Add(PicBox_Belastung)
        TabPage_Belastung.Location = New System.Drawing.Point(4, 22)
        TabPage_Belastung.Name = "TabPage_Belastung"
        TabPage_Belastung.Padding = New System.Windows.Forms.Padding(3)
        TabPage_Belastung.Size = New System.Drawing.Size(905, 630)
        TabPage_Belastung.TabIndex = 1
        TabPage_Belastung.Text = "Belastung"
        TabPage_Belastung.UseVisualStyleBackColor = True
        '
        'Lbl_Belastung_Hinweis_LF1
        '
        Lbl_Belastung_Hinweis_LF1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Lbl_Belastung_Hinweis_LF1.AutoSize = True
        Lbl_Belastung_Hinweis_LF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Belastung_Hinweis_LF1.Location = New System.Drawing.Point(16, 397)
        Lbl_Belastung_Hinweis_LF1.Name = "Lbl_Belastung_Hinweis_LF1"
        Lbl_Belastung_Hinweis_LF1.Size = New System.Drawing.Size(248, 15)
        Lbl_Belastung_Hinweis_LF1.TabIndex = 14
        Lbl_Belastung_Hinweis_LF1.Text = "LF1 = Beton + Schalung + Holzbalken"
        '
        'Lbl_Belastung_HinweisMontage
        '
        Lbl_Belastung_HinweisMontage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Lbl_Belastung_HinweisMontage.AutoSize = True
        Lbl_Belastung_HinweisMontage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Belastung_HinweisMontage.Location = New System.Drawing.Point(16, 378)
        Lbl_Belastung_HinweisMontage.Name = "Lbl_Belastung_HinweisMontage"
        Lbl_Belastung_HinweisMontage.Size = New System.Drawing.Size(346, 15)
        Lbl_Belastung_HinweisMontage.TabIndex = 13
        Lbl_Belastung_HinweisMontage.Text = "Der erste Lastfall wird als Montagelastfall behandelt!"
        '
        'GroupBox3
        '
        GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox3.Controls.Add(Btn_SchwindmasserklaerungSIA)
        GroupBox3.Controls.Add(Btn_SchwindmasserklaerungEC)
        GroupBox3.Controls.Add(Label125)
        GroupBox3.Controls.Add(Tbx_Belastung_Endschwindmass)
        GroupBox3.Controls.Add(Btn_SchwindmasserklaerungDIN)
        GroupBox3.Controls.Add(Lbl_Belastung_Endschwindmass)
        GroupBox3.Controls.Add(Lbl_Belastung_Normauswahl)
        GroupBox3.Controls.Add(Cbx_Belastung_Normauswahl)
        GroupBox3.Controls.Add(btn_Belastung_ZeileLoeschen)
        GroupBox3.Location = New System.Drawing.Point(10, 293)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(887, 82)
        GroupBox3.TabIndex = 12
        GroupBox3.TabStop = False
        '
        'Btn_SchwindmasserklaerungSIA
        '
        Btn_SchwindmasserklaerungSIA.Location = New System.Drawing.Point(503, 43)
        Btn_SchwindmasserklaerungSIA.Name = "Btn_SchwindmasserklaerungSIA"
        Btn_SchwindmasserklaerungSIA.Size = New System.Drawing.Size(64, 26)
        Btn_SchwindmasserklaerungSIA.TabIndex = 11
        Btn_SchwindmasserklaerungSIA.Text = "SIA"
        Btn_SchwindmasserklaerungSIA.UseVisualStyleBackColor = True
        '
        'Btn_SchwindmasserklaerungEC
        '
        Btn_SchwindmasserklaerungEC.Location = New System.Drawing.Point(433, 43)
        Btn_SchwindmasserklaerungEC.Name = "Btn_SchwindmasserklaerungEC"
        Btn_SchwindmasserklaerungEC.Size = New System.Drawing.Size(64, 26)
        Btn_SchwindmasserklaerungEC.TabIndex = 10
        Btn_SchwindmasserklaerungEC.Text = "EC"
        Btn_SchwindmasserklaerungEC.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Label125.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label125.AutoSize = True
        Label125.Location = New System.Drawing.Point(318, 51)
        Label125.Name = "Label125"
        Label125.Size = New System.Drawing.Size(18, 13)
        Label125.TabIndex = 8
        Label125.Text = "‰"
        '
        'Tbx_Belastung_Endschwindmass
        '
        Tbx_Belastung_Endschwindmass.Location = New System.Drawing.Point(243, 47)
        Tbx_Belastung_Endschwindmass.Name = "Tbx_Belastung_Endschwindmass"
        Tbx_Belastung_Endschwindmass.Size = New System.Drawing.Size(69, 20)
        Tbx_Belastung_Endschwindmass.TabIndex = 7
        Tbx_Belastung_Endschwindmass.Text = "-0,50"
        Tbx_Belastung_Endschwindmass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btn_SchwindmasserklaerungDIN
        '
        Btn_SchwindmasserklaerungDIN.Location = New System.Drawing.Point(363, 43)
        Btn_SchwindmasserklaerungDIN.Name = "Btn_SchwindmasserklaerungDIN"
        Btn_SchwindmasserklaerungDIN.Size = New System.Drawing.Size(64, 26)
        Btn_SchwindmasserklaerungDIN.TabIndex = 9
        Btn_SchwindmasserklaerungDIN.Text = "DIN 1045"
        Btn_SchwindmasserklaerungDIN.UseVisualStyleBackColor = True
        '
        'Lbl_Belastung_Endschwindmass
        '
        Lbl_Belastung_Endschwindmass.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Lbl_Belastung_Endschwindmass.AutoSize = True
        Lbl_Belastung_Endschwindmass.Location = New System.Drawing.Point(48, 51)
        Lbl_Belastung_Endschwindmass.Name = "Lbl_Belastung_Endschwindmass"
        Lbl_Belastung_Endschwindmass.Size = New System.Drawing.Size(88, 13)
        Lbl_Belastung_Endschwindmass.TabIndex = 6
        Lbl_Belastung_Endschwindmass.Text = "Endschwindmaß:"
        '
        'Lbl_Belastung_Normauswahl
        '
        Lbl_Belastung_Normauswahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Lbl_Belastung_Normauswahl.AutoSize = True
        Lbl_Belastung_Normauswahl.Location = New System.Drawing.Point(48, 20)
        Lbl_Belastung_Normauswahl.Name = "Lbl_Belastung_Normauswahl"
        Lbl_Belastung_Normauswahl.Size = New System.Drawing.Size(178, 13)
        Lbl_Belastung_Normauswahl.TabIndex = 4
        Lbl_Belastung_Normauswahl.Text = "Quellnorm für Kombinationsbeiwerte:"
        '
        'Cbx_Belastung_Normauswahl
        '
        Cbx_Belastung_Normauswahl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Cbx_Belastung_Normauswahl.FormattingEnabled = True
        Cbx_Belastung_Normauswahl.Location = New System.Drawing.Point(253, 17)
        Cbx_Belastung_Normauswahl.Name = "Cbx_Belastung_Normauswahl"
        Cbx_Belastung_Normauswahl.Size = New System.Drawing.Size(162, 21)
        Cbx_Belastung_Normauswahl.TabIndex = 3
        '
        'btn_Belastung_ZeileLoeschen
        '
        btn_Belastung_ZeileLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btn_Belastung_ZeileLoeschen.BackgroundImage = Global.BradaVan.Hbv.My.Resources.Resources.btn_delrow
        btn_Belastung_ZeileLoeschen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        btn_Belastung_ZeileLoeschen.Location = New System.Drawing.Point(695, 27)
        btn_Belastung_ZeileLoeschen.Name = "btn_Belastung_ZeileLoeschen"
        btn_Belastung_ZeileLoeschen.Size = New System.Drawing.Size(168, 41)
        btn_Belastung_ZeileLoeschen.TabIndex = 2
        btn_Belastung_ZeileLoeschen.Text = "Zeile löschen"
        btn_Belastung_ZeileLoeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        btn_Belastung_ZeileLoeschen.UseVisualStyleBackColor = True
        '
        'DataGridView_Belastung
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridView_Belastung.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle64
        DataGridView_Belastung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridView_Belastung.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridView_Belastung.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridView_Belastung.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView_Belastung.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle65
        DataGridView_Belastung.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView_Belastung.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lastfallnummer, Me.Lasttyp, Me.Betrag, Me.Position, Me.Laenge, Me.Kled, Me.Kategorie, Me.psi0, Me.psi1, Me.psi2, Me.Herkunft})
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle66.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle66.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle66.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle66.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView_Belastung.DefaultCellStyle = DataGridViewCellStyle66
        DataGridView_Belastung.Location = New System.Drawing.Point(11, 419)
        DataGridView_Belastung.Name = "DataGridView_Belastung"
        DataGridView_Belastung.RowHeadersVisible = False
        DataGridView_Belastung.Size = New System.Drawing.Size(888, 207)
        DataGridView_Belastung.TabIndex = 1
        '
        'Lastfallnummer
        '
        DataGridViewCellStyle67.Format = "N0"
        DataGridViewCellStyle67.NullValue = Nothing
        Me.Lastfallnummer.DefaultCellStyle = DataGridViewCellStyle67
        Me.Lastfallnummer.HeaderText = "LF-Nr."
        Me.Lastfallnummer.Name = "Lastfallnummer"
    End Sub

End Class
