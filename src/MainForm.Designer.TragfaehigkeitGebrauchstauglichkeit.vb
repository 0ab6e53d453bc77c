Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'Lbl_MaxLfk_Querkraft
        '
        Me.Lbl_MaxLfk_Querkraft.TabIndex = 7
        Me.Lbl_MaxLfk_Querkraft.Text = "Nachweis Nachweis Schubfluss"
        '
        'Lbl_Tragfaehigkeit_maxLFK_Querkraft
        '
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.AutoSize = True
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Location = New System.Drawing.Point(311, 66)
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Name = "Lbl_Tragfaehigkeit_maxLFK_Querkraft"
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Size = New System.Drawing.Size(28, 18)
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.TabIndex = 6
        Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft.Text = "      "
        '
        'Lbl_MaxLfk_Biegemoment
        '
        Me.Lbl_MaxLfk_Biegemoment.AutoSize = True
        Me.Lbl_MaxLfk_Biegemoment.Location = New System.Drawing.Point(6, 42)
        Me.Lbl_MaxLfk_Biegemoment.Name = "Lbl_MaxLfk_Biegemoment"
        Me.Lbl_MaxLfk_Biegemoment.Size = New System.Drawing.Size(134, 13)
        Me.Lbl_MaxLfk_Biegemoment.TabIndex = 5
        Me.Lbl_MaxLfk_Biegemoment.Text = "Nachweis Biegespannung:"
        '
        'Lbl_Tragfaehigkeit_maxLFK_Moment
        '
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.AutoSize = True
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Location = New System.Drawing.Point(10, 66)
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Name = "Lbl_Tragfaehigkeit_maxLFK_Moment"
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Size = New System.Drawing.Size(28, 18)
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.TabIndex = 4
        Me.Lbl_Tragfaehigkeit_maxLFK_Moment.Text = "      "
        '
        'RadioButton_Tragfaehigkeit_too
        '
        Me.RadioButton_Tragfaehigkeit_too.AutoSize = True
        Me.RadioButton_Tragfaehigkeit_too.Location = New System.Drawing.Point(310, 99)
        Me.RadioButton_Tragfaehigkeit_too.Name = "RadioButton_Tragfaehigkeit_too"
        Me.RadioButton_Tragfaehigkeit_too.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton_Tragfaehigkeit_too.TabIndex = 3
        Me.RadioButton_Tragfaehigkeit_too.Text = "Zeitpunkt t = oo"
        Me.RadioButton_Tragfaehigkeit_too.UseVisualStyleBackColor = True
        '
        'RadioButton_Tragfaehigkeit_t0
        '
        Me.RadioButton_Tragfaehigkeit_t0.AutoSize = True
        Me.RadioButton_Tragfaehigkeit_t0.Checked = True
        Me.RadioButton_Tragfaehigkeit_t0.Location = New System.Drawing.Point(12, 101)
        Me.RadioButton_Tragfaehigkeit_t0.Name = "RadioButton_Tragfaehigkeit_t0"
        Me.RadioButton_Tragfaehigkeit_t0.Size = New System.Drawing.Size(94, 17)
        Me.RadioButton_Tragfaehigkeit_t0.TabIndex = 2
        Me.RadioButton_Tragfaehigkeit_t0.TabStop = True
        Me.RadioButton_Tragfaehigkeit_t0.Text = "Zeitpunkt t = 0"
        Me.RadioButton_Tragfaehigkeit_t0.UseVisualStyleBackColor = True
        '
        'Lbl_Tragfaehigkeit_AuswahlLFK
        '
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.AutoSize = True
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Location = New System.Drawing.Point(6, 17)
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Name = "Lbl_Tragfaehigkeit_AuswahlLFK"
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Size = New System.Drawing.Size(162, 13)
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.TabIndex = 1
        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Text = "maßgebende Lastfallkombination"
        '
        'GroupBox_Tragfaehigkeit_Auslastung
        '
        Me.GroupBox_Tragfaehigkeit_Auslastung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Tbx_Tragfaehigkeit_Position)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Lbl_Tragfaehigkeit_Position)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Lbl_Tragfaehigkeit_Schubspannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.EtaPanel_Tragfaehigkeit_Schubspannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.Lbl_Tragfaehigkeit_Randpsannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.EtaPanel_Tragfaehigkeit_Randspannung)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Controls.Add(Me.TrackBar_Position)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Location = New System.Drawing.Point(573, 439)
        Me.GroupBox_Tragfaehigkeit_Auslastung.Name = "GroupBox_Tragfaehigkeit_Auslastung"
        Me.GroupBox_Tragfaehigkeit_Auslastung.Size = New System.Drawing.Size(324, 131)
        Me.GroupBox_Tragfaehigkeit_Auslastung.TabIndex = 3
        Me.GroupBox_Tragfaehigkeit_Auslastung.TabStop = False
        Me.GroupBox_Tragfaehigkeit_Auslastung.Text = "Auslastung an Position"
        '
        'Tbx_Tragfaehigkeit_Position
        '
        Me.Tbx_Tragfaehigkeit_Position.Location = New System.Drawing.Point(203, 93)
        Me.Tbx_Tragfaehigkeit_Position.Name = "Tbx_Tragfaehigkeit_Position"
        Me.Tbx_Tragfaehigkeit_Position.Size = New System.Drawing.Size(101, 20)
        Me.Tbx_Tragfaehigkeit_Position.TabIndex = 43
        Me.Tbx_Tragfaehigkeit_Position.Text = "0"
        Me.Tbx_Tragfaehigkeit_Position.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Tragfaehigkeit_Position
        '
        Me.Lbl_Tragfaehigkeit_Position.AutoSize = True
        Me.Lbl_Tragfaehigkeit_Position.Location = New System.Drawing.Point(217, 26)
        Me.Lbl_Tragfaehigkeit_Position.Name = "Lbl_Tragfaehigkeit_Position"
        Me.Lbl_Tragfaehigkeit_Position.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_Tragfaehigkeit_Position.TabIndex = 42
        Me.Lbl_Tragfaehigkeit_Position.Text = "Position in m"
        '
        'Lbl_Tragfaehigkeit_Schubspannung
        '
        Me.Lbl_Tragfaehigkeit_Schubspannung.AutoSize = True
        Me.Lbl_Tragfaehigkeit_Schubspannung.Location = New System.Drawing.Point(10, 79)
        Me.Lbl_Tragfaehigkeit_Schubspannung.Name = "Lbl_Tragfaehigkeit_Schubspannung"
        Me.Lbl_Tragfaehigkeit_Schubspannung.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_Tragfaehigkeit_Schubspannung.TabIndex = 41
        Me.Lbl_Tragfaehigkeit_Schubspannung.Text = "Ausnutzung Schubspannung"
        '
        'EtaPanel_Tragfaehigkeit_Schubspannung
        '
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Caption = Nothing
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Location = New System.Drawing.Point(10, 95)
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Name = "EtaPanel_Tragfaehigkeit_Schubspannung"
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.TabIndex = 40
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = 0.0R
        '
        'Lbl_Tragfaehigkeit_Randpsannung
        '
        Me.Lbl_Tragfaehigkeit_Randpsannung.AutoSize = True
        Me.Lbl_Tragfaehigkeit_Randpsannung.Location = New System.Drawing.Point(10, 26)
        Me.Lbl_Tragfaehigkeit_Randpsannung.Name = "Lbl_Tragfaehigkeit_Randpsannung"
        Me.Lbl_Tragfaehigkeit_Randpsannung.Size = New System.Drawing.Size(142, 13)
        Me.Lbl_Tragfaehigkeit_Randpsannung.TabIndex = 39
        Me.Lbl_Tragfaehigkeit_Randpsannung.Text = "Ausnutzung Randspannung "
        '
        'EtaPanel_Tragfaehigkeit_Randspannung
        '
        Me.EtaPanel_Tragfaehigkeit_Randspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Caption = Nothing
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Location = New System.Drawing.Point(10, 42)
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Name = "EtaPanel_Tragfaehigkeit_Randspannung"
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Tragfaehigkeit_Randspannung.TabIndex = 38
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = 0.0R
        '
        'TrackBar_Position
        '
        Me.TrackBar_Position.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TrackBar_Position.LargeChange = 1
        Me.TrackBar_Position.Location = New System.Drawing.Point(185, 71)
        Me.TrackBar_Position.Maximum = Rechenpunkte
        Me.TrackBar_Position.Name = "TrackBar_Position"
        Me.TrackBar_Position.Size = New System.Drawing.Size(133, 45)
        Me.TrackBar_Position.TabIndex = 44
        Me.TrackBar_Position.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TabPage_Gebrauchstauglichkeit
        '
        Me.TabPage_Gebrauchstauglichkeit.Controls.Add(Me.GroupBoxSchwingungsnachweis)
        Me.TabPage_Gebrauchstauglichkeit.Controls.Add(Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung)
        Me.TabPage_Gebrauchstauglichkeit.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Gebrauchstauglichkeit.Name = "TabPage_Gebrauchstauglichkeit"
        Me.TabPage_Gebrauchstauglichkeit.Size = New System.Drawing.Size(905, 630)
        Me.TabPage_Gebrauchstauglichkeit.TabIndex = 4
        Me.TabPage_Gebrauchstauglichkeit.Text = "Gebrauchstauglichkeit"
        Me.TabPage_Gebrauchstauglichkeit.UseVisualStyleBackColor = True
        '
        'GroupBoxSchwingungsnachweis
        '
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label37)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Steifigkeit)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_NachweisOK)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungImpuls)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungEinzelkraft)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungEigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox_SmileySchwingungDurchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Bild_Deckenbreite)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.PictureBox5)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Sondernachweis2)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Einheit_Impuls)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Sondernachweis2)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Impuls)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Sondernachweis1)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Sondernachweis1)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Einzellastdurchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Eigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label41)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Eigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Eigenfrequenz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Btn_Schwingungsnachweis)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Grenz_Schwingung_Durchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.ComboBox_Daempfungsmasz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Daempfungsmasz)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Grenzwerte)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label40)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Steifigkeit_Em)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Label36)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_DurchbiegungSchwingung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Tbx_Deckenbreite)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.tbx_Flaechenmasse)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Schwingungen_Durchbiegung)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Deckenbreite)
        Me.GroupBoxSchwingungsnachweis.Controls.Add(Me.Lbl_Flaechemasse)
        Me.GroupBoxSchwingungsnachweis.Location = New System.Drawing.Point(8, 250)
        Me.GroupBoxSchwingungsnachweis.Name = "GroupBoxSchwingungsnachweis"
        Me.GroupBoxSchwingungsnachweis.Size = New System.Drawing.Size(875, 273)
        Me.GroupBoxSchwingungsnachweis.TabIndex = 1
        Me.GroupBoxSchwingungsnachweis.TabStop = False
        Me.GroupBoxSchwingungsnachweis.Text = "Schwingungsnachweis"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(408, 94)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 13)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "kNm²"
        '
        'Lbl_Schwingungen_Steifigkeit
        '
        Me.Lbl_Schwingungen_Steifigkeit.AutoSize = True
        Me.Lbl_Schwingungen_Steifigkeit.Location = New System.Drawing.Point(7, 94)
        Me.Lbl_Schwingungen_Steifigkeit.Name = "Lbl_Schwingungen_Steifigkeit"
        Me.Lbl_Schwingungen_Steifigkeit.Size = New System.Drawing.Size(315, 13)
        Me.Lbl_Schwingungen_Steifigkeit.TabIndex = 33
        Me.Lbl_Schwingungen_Steifigkeit.Text = "Der Schwingungsnachweis erfolgt mit der mittleren Biegsteifigkeit:"
        '
        'Lbl_Schwingungen_NachweisOK
        '
        Me.Lbl_Schwingungen_NachweisOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schwingungen_NachweisOK.Location = New System.Drawing.Point(7, 231)
        Me.Lbl_Schwingungen_NachweisOK.Name = "Lbl_Schwingungen_NachweisOK"
        Me.Lbl_Schwingungen_NachweisOK.Size = New System.Drawing.Size(588, 43)
        Me.Lbl_Schwingungen_NachweisOK.TabIndex = 32
        Me.Lbl_Schwingungen_NachweisOK.Text = "Der Schwingungsnachweis wurde erbracht!"
        Me.Lbl_Schwingungen_NachweisOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Schwingungen_NachweisOK.Visible = False
        '
        'PictureBox_SmileySchwingungImpuls
        '
        Me.PictureBox_SmileySchwingungImpuls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungImpuls.Location = New System.Drawing.Point(564, 197)
        Me.PictureBox_SmileySchwingungImpuls.Name = "PictureBox_SmileySchwingungImpuls"
        Me.PictureBox_SmileySchwingungImpuls.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungImpuls.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungImpuls.TabIndex = 31
        Me.PictureBox_SmileySchwingungImpuls.TabStop = False
        '
        'PictureBox_SmileySchwingungEinzelkraft
        '
        Me.PictureBox_SmileySchwingungEinzelkraft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungEinzelkraft.Location = New System.Drawing.Point(564, 171)
        Me.PictureBox_SmileySchwingungEinzelkraft.Name = "PictureBox_SmileySchwingungEinzelkraft"
        Me.PictureBox_SmileySchwingungEinzelkraft.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungEinzelkraft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungEinzelkraft.TabIndex = 30
        Me.PictureBox_SmileySchwingungEinzelkraft.TabStop = False
        '
        'PictureBox_SmileySchwingungEigenfrequenz
        '
        Me.PictureBox_SmileySchwingungEigenfrequenz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungEigenfrequenz.Location = New System.Drawing.Point(564, 145)
        Me.PictureBox_SmileySchwingungEigenfrequenz.Name = "PictureBox_SmileySchwingungEigenfrequenz"
        Me.PictureBox_SmileySchwingungEigenfrequenz.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungEigenfrequenz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungEigenfrequenz.TabIndex = 29
        Me.PictureBox_SmileySchwingungEigenfrequenz.TabStop = False
        '
        'PictureBox_SmileySchwingungDurchbiegung
        '
        Me.PictureBox_SmileySchwingungDurchbiegung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_SmileySchwingungDurchbiegung.Location = New System.Drawing.Point(564, 119)
        Me.PictureBox_SmileySchwingungDurchbiegung.Name = "PictureBox_SmileySchwingungDurchbiegung"
        Me.PictureBox_SmileySchwingungDurchbiegung.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox_SmileySchwingungDurchbiegung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SmileySchwingungDurchbiegung.TabIndex = 28
        Me.PictureBox_SmileySchwingungDurchbiegung.TabStop = False
        '
        'Lbl_Bild_Deckenbreite
        '
        Me.Lbl_Bild_Deckenbreite.AutoSize = True
        Me.Lbl_Bild_Deckenbreite.Location = New System.Drawing.Point(609, 220)
        Me.Lbl_Bild_Deckenbreite.Name = "Lbl_Bild_Deckenbreite"
        Me.Lbl_Bild_Deckenbreite.Size = New System.Drawing.Size(150, 13)
        Me.Lbl_Bild_Deckenbreite.TabIndex = 27
        Me.Lbl_Bild_Deckenbreite.Text = "Deckenbreite (Querrichtung) b"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.BradaVan.Hbv.My.Resources.Resources.Deckenbreite_neu
        Me.PictureBox5.Location = New System.Drawing.Point(612, 98)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(241, 119)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 26
        Me.PictureBox5.TabStop = False
        '
        'Tbx_Grenz_Sondernachweis2
        '
        Me.Tbx_Grenz_Sondernachweis2.Location = New System.Drawing.Point(502, 197)
        Me.Tbx_Grenz_Sondernachweis2.Name = "Tbx_Grenz_Sondernachweis2"
        Me.Tbx_Grenz_Sondernachweis2.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Sondernachweis2.TabIndex = 25
        Me.Tbx_Grenz_Sondernachweis2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Einheit_Impuls
        '
        Me.Lbl_Schwingungen_Einheit_Impuls.AutoSize = True
        Me.Lbl_Schwingungen_Einheit_Impuls.Location = New System.Drawing.Point(450, Rechenpunkte)
        Me.Lbl_Schwingungen_Einheit_Impuls.Name = "Lbl_Schwingungen_Einheit_Impuls"
        Me.Lbl_Schwingungen_Einheit_Impuls.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_Schwingungen_Einheit_Impuls.TabIndex = 24
        Me.Lbl_Schwingungen_Einheit_Impuls.Text = "mm/s"
        '
        'Tbx_Sondernachweis2
        '
        Me.Tbx_Sondernachweis2.Location = New System.Drawing.Point(389, 197)
        Me.Tbx_Sondernachweis2.Name = "Tbx_Sondernachweis2"
        Me.Tbx_Sondernachweis2.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Sondernachweis2.TabIndex = 23
        Me.Tbx_Sondernachweis2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Impuls
        '
        Me.Lbl_Schwingungen_Impuls.AutoSize = True
        Me.Lbl_Schwingungen_Impuls.Location = New System.Drawing.Point(9, Rechenpunkte)
        Me.Lbl_Schwingungen_Impuls.Name = "Lbl_Schwingungen_Impuls"
        Me.Lbl_Schwingungen_Impuls.Size = New System.Drawing.Size(325, 13)
        Me.Lbl_Schwingungen_Impuls.TabIndex = 22
        Me.Lbl_Schwingungen_Impuls.Text = "Einheitsimpulsgeschwindigkeitsreaktion (Gl. 7.4 EN 1995-1-1:2004):"
        '
        'Tbx_Grenz_Sondernachweis1
        '
        Me.Tbx_Grenz_Sondernachweis1.Location = New System.Drawing.Point(502, 171)
        Me.Tbx_Grenz_Sondernachweis1.Name = "Tbx_Grenz_Sondernachweis1"
        Me.Tbx_Grenz_Sondernachweis1.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Sondernachweis1.TabIndex = 21
        Me.Tbx_Grenz_Sondernachweis1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Einheit_Einzellastdurchbiegung
        '
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.AutoSize = True
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Location = New System.Drawing.Point(450, 174)
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Name = "Lbl_Schwingungen_Einheit_Einzellastdurchbiegung"
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.TabIndex = 20
        Me.Lbl_Schwingungen_Einheit_Einzellastdurchbiegung.Text = "mm/kN"
        '
        'Tbx_Sondernachweis1
        '
        Me.Tbx_Sondernachweis1.Location = New System.Drawing.Point(389, 171)
        Me.Tbx_Sondernachweis1.Name = "Tbx_Sondernachweis1"
        Me.Tbx_Sondernachweis1.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Sondernachweis1.TabIndex = 19
        Me.Tbx_Sondernachweis1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Einzellastdurchbiegung
        '
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.AutoSize = True
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Location = New System.Drawing.Point(6, 174)
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Name = "Lbl_Schwingungen_Einzellastdurchbiegung"
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Size = New System.Drawing.Size(347, 13)
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.TabIndex = 18
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Text = "Bezogene Durchbiegung inf. Einzellast w/F  (Gl. 7.3 EN 1995-1-1:2004):"
        '
        'Tbx_Grenz_Eigenfrequenz
        '
        Me.Tbx_Grenz_Eigenfrequenz.Location = New System.Drawing.Point(502, 145)
        Me.Tbx_Grenz_Eigenfrequenz.Name = "Tbx_Grenz_Eigenfrequenz"
        Me.Tbx_Grenz_Eigenfrequenz.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Eigenfrequenz.TabIndex = 17
        Me.Tbx_Grenz_Eigenfrequenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(451, 148)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 13)
        Me.Label41.TabIndex = 16
        Me.Label41.Text = "Hz"
        '
        'Tbx_Eigenfrequenz
        '
        Me.Tbx_Eigenfrequenz.Location = New System.Drawing.Point(389, 145)
        Me.Tbx_Eigenfrequenz.Name = "Tbx_Eigenfrequenz"
        Me.Tbx_Eigenfrequenz.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Eigenfrequenz.TabIndex = 15
        Me.Tbx_Eigenfrequenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Eigenfrequenz
        '
        Me.Lbl_Schwingungen_Eigenfrequenz.AutoSize = True
        Me.Lbl_Schwingungen_Eigenfrequenz.Location = New System.Drawing.Point(7, 148)
        Me.Lbl_Schwingungen_Eigenfrequenz.Name = "Lbl_Schwingungen_Eigenfrequenz"
        Me.Lbl_Schwingungen_Eigenfrequenz.Size = New System.Drawing.Size(220, 13)
        Me.Lbl_Schwingungen_Eigenfrequenz.TabIndex = 14
        Me.Lbl_Schwingungen_Eigenfrequenz.Text = "Eigenfrequenz f1 (Gl. 7.5 EN 1995-1-1:2004):"
        '
        'Btn_Schwingungsnachweis
        '
        Me.Btn_Schwingungsnachweis.Location = New System.Drawing.Point(612, 22)
        Me.Btn_Schwingungsnachweis.Name = "Btn_Schwingungsnachweis"
        Me.Btn_Schwingungsnachweis.Size = New System.Drawing.Size(241, 46)
        Me.Btn_Schwingungsnachweis.TabIndex = 13
        Me.Btn_Schwingungsnachweis.Text = "Berechnung"
        Me.Btn_Schwingungsnachweis.UseVisualStyleBackColor = True
        '
        'Tbx_Grenz_Schwingung_Durchbiegung
        '
        Me.Tbx_Grenz_Schwingung_Durchbiegung.Location = New System.Drawing.Point(502, 119)
        Me.Tbx_Grenz_Schwingung_Durchbiegung.Name = "Tbx_Grenz_Schwingung_Durchbiegung"
        Me.Tbx_Grenz_Schwingung_Durchbiegung.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Grenz_Schwingung_Durchbiegung.TabIndex = 12
        Me.Tbx_Grenz_Schwingung_Durchbiegung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox_Daempfungsmasz
        '
        Me.ComboBox_Daempfungsmasz.FormattingEnabled = True
        Me.ComboBox_Daempfungsmasz.Items.AddRange(New Object() {"0,010", "0,015", "0,020", "0,025", "0,030", "0,035", "0,040", "0,045"})
        Me.ComboBox_Daempfungsmasz.Location = New System.Drawing.Point(512, 25)
        Me.ComboBox_Daempfungsmasz.Name = "ComboBox_Daempfungsmasz"
        Me.ComboBox_Daempfungsmasz.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_Daempfungsmasz.TabIndex = 11
        Me.ComboBox_Daempfungsmasz.Text = "0,025"
        '
        'Lbl_Daempfungsmasz
        '
        Me.Lbl_Daempfungsmasz.AutoSize = True
        Me.Lbl_Daempfungsmasz.Location = New System.Drawing.Point(386, 29)
        Me.Lbl_Daempfungsmasz.Name = "Lbl_Daempfungsmasz"
        Me.Lbl_Daempfungsmasz.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_Daempfungsmasz.TabIndex = 10
        Me.Lbl_Daempfungsmasz.Text = "Dämpfungsmaß:"
        '
        'Lbl_Schwingungen_Grenzwerte
        '
        Me.Lbl_Schwingungen_Grenzwerte.AutoSize = True
        Me.Lbl_Schwingungen_Grenzwerte.Location = New System.Drawing.Point(499, 94)
        Me.Lbl_Schwingungen_Grenzwerte.Name = "Lbl_Schwingungen_Grenzwerte"
        Me.Lbl_Schwingungen_Grenzwerte.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Schwingungen_Grenzwerte.TabIndex = 9
        Me.Lbl_Schwingungen_Grenzwerte.Text = "Grenzwerte:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(451, 122)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "mm"
        '
        'Lbl_Schwingungen_Steifigkeit_Em
        '
        Me.Lbl_Schwingungen_Steifigkeit_Em.AutoSize = True
        Me.Lbl_Schwingungen_Steifigkeit_Em.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schwingungen_Steifigkeit_Em.Location = New System.Drawing.Point(344, 94)
        Me.Lbl_Schwingungen_Steifigkeit_Em.Name = "Lbl_Schwingungen_Steifigkeit_Em"
        Me.Lbl_Schwingungen_Steifigkeit_Em.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Schwingungen_Steifigkeit_Em.TabIndex = 7
        Me.Lbl_Schwingungen_Steifigkeit_Em.Text = "0.00"
        Me.Lbl_Schwingungen_Steifigkeit_Em.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(307, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 13)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "kg/m²"
        '
        'Tbx_DurchbiegungSchwingung
        '
        Me.Tbx_DurchbiegungSchwingung.Location = New System.Drawing.Point(389, 119)
        Me.Tbx_DurchbiegungSchwingung.Name = "Tbx_DurchbiegungSchwingung"
        Me.Tbx_DurchbiegungSchwingung.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_DurchbiegungSchwingung.TabIndex = 5
        Me.Tbx_DurchbiegungSchwingung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Deckenbreite
        '
        Me.Tbx_Deckenbreite.Location = New System.Drawing.Point(245, 52)
        Me.Tbx_Deckenbreite.Name = "Tbx_Deckenbreite"
        Me.Tbx_Deckenbreite.Size = New System.Drawing.Size(56, 20)
        Me.Tbx_Deckenbreite.TabIndex = 4
        Me.Tbx_Deckenbreite.Text = "4"
        Me.Tbx_Deckenbreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbx_Flaechenmasse
        '
        Me.tbx_Flaechenmasse.Location = New System.Drawing.Point(245, 26)
        Me.tbx_Flaechenmasse.Name = "tbx_Flaechenmasse"
        Me.tbx_Flaechenmasse.Size = New System.Drawing.Size(56, 20)
        Me.tbx_Flaechenmasse.TabIndex = 3
        Me.tbx_Flaechenmasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Schwingungen_Durchbiegung
        '
        Me.Lbl_Schwingungen_Durchbiegung.AutoSize = True
        Me.Lbl_Schwingungen_Durchbiegung.Location = New System.Drawing.Point(7, 122)
        Me.Lbl_Schwingungen_Durchbiegung.Name = "Lbl_Schwingungen_Durchbiegung"
        Me.Lbl_Schwingungen_Durchbiegung.Size = New System.Drawing.Size(188, 13)
        Me.Lbl_Schwingungen_Durchbiegung.TabIndex = 2
        Me.Lbl_Schwingungen_Durchbiegung.Text = "Durchbiegung wG,inst + wQ,inst,perm:"
        '
        'Lbl_Deckenbreite
        '
        Me.Lbl_Deckenbreite.AutoSize = True
        Me.Lbl_Deckenbreite.Location = New System.Drawing.Point(7, 55)
        Me.Lbl_Deckenbreite.Name = "Lbl_Deckenbreite"
        Me.Lbl_Deckenbreite.Size = New System.Drawing.Size(153, 13)
        Me.Lbl_Deckenbreite.TabIndex = 1
        Me.Lbl_Deckenbreite.Text = "Deckenbreite (Querrichtung) b:"
        '
        'Lbl_Flaechemasse
        '
        Me.Lbl_Flaechemasse.AutoSize = True
        Me.Lbl_Flaechemasse.Location = New System.Drawing.Point(7, 29)
        Me.Lbl_Flaechemasse.Name = "Lbl_Flaechemasse"
        Me.Lbl_Flaechemasse.Size = New System.Drawing.Size(78, 13)
        Me.Lbl_Flaechemasse.TabIndex = 0
        Me.Lbl_Flaechemasse.Text = "Flächenmasse:"
        '
        'GroupBox_Gebrauchtauglichkeit_Durchbiegung
        '
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Durchbiegung)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Durchbiegungsnachweis_Feld3)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.EtaPanel_Durchbiegungsnachweis3)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Durchbiegungsnachweis_Feld2)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.EtaPanel_Durchbiegungsnachweis2)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Durchbiegungsnachweis_Feld1)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.EtaPanel_Durchbiegungsnachweis1)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Gebrauchtauglichkeit_Ausnutzung)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Controls.Add(Me.ComboBox_Durchbiegungsanteile)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Name = "GroupBox_Gebrauchtauglichkeit_Durchbiegung"
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Size = New System.Drawing.Size(875, 235)
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.TabIndex = 0
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.TabStop = False
        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Text = "Durchbiegung"
        '
        'Durchbiegung
        '
        Me.Durchbiegung.BackColor = System.Drawing.Color.White
        Me.Durchbiegung.caption = ""
        Me.Durchbiegung.Durchbiegung = New Double() {0.0R}
        Me.Durchbiegung.Location = New System.Drawing.Point(7, 66)
        Me.Durchbiegung.Name = "Durchbiegung"
        Me.Durchbiegung.Polygonfarbe = System.Drawing.Color.Red
        Me.Durchbiegung.Size = New System.Drawing.Size(545, 150)
        Me.Durchbiegung.Stuetzweite = 4000.0R
        Me.Durchbiegung.TabIndex = 11
        '
        'Btn_ErgebnisseGebrauchstauglichkeitUebernehmen
        '
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Location = New System.Drawing.Point(561, 180)
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Name = "Btn_ErgebnisseGebrauchstauglichkeitUebernehmen"
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Size = New System.Drawing.Size(293, 36)
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.TabIndex = 10
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Text = "aktuelle Auswahl in Druckliste über nehmen"
        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.UseVisualStyleBackColor = True
        '
        'Lbl_Durchbiegungsnachweis_Feld3
        '
        Me.Lbl_Durchbiegungsnachweis_Feld3.AutoSize = True
        Me.Lbl_Durchbiegungsnachweis_Feld3.Location = New System.Drawing.Point(558, 151)
        Me.Lbl_Durchbiegungsnachweis_Feld3.Name = "Lbl_Durchbiegungsnachweis_Feld3"
        Me.Lbl_Durchbiegungsnachweis_Feld3.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_Durchbiegungsnachweis_Feld3.TabIndex = 9
        Me.Lbl_Durchbiegungsnachweis_Feld3.Text = "w,fin,perm + w0:"
        '
        'EtaPanel_Durchbiegungsnachweis3
        '
        Me.EtaPanel_Durchbiegungsnachweis3.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Durchbiegungsnachweis3.Caption = Nothing
        Me.EtaPanel_Durchbiegungsnachweis3.Location = New System.Drawing.Point(709, 146)
        Me.EtaPanel_Durchbiegungsnachweis3.Name = "EtaPanel_Durchbiegungsnachweis3"
        Me.EtaPanel_Durchbiegungsnachweis3.Size = New System.Drawing.Size(145, 21)
        Me.EtaPanel_Durchbiegungsnachweis3.TabIndex = 8
        Me.EtaPanel_Durchbiegungsnachweis3.Value = 0.0R
        '
        'Lbl_Durchbiegungsnachweis_Feld2
        '
        Me.Lbl_Durchbiegungsnachweis_Feld2.AutoSize = True
        Me.Lbl_Durchbiegungsnachweis_Feld2.Location = New System.Drawing.Point(558, 115)
        Me.Lbl_Durchbiegungsnachweis_Feld2.Name = "Lbl_Durchbiegungsnachweis_Feld2"
        Me.Lbl_Durchbiegungsnachweis_Feld2.Size = New System.Drawing.Size(121, 13)
        Me.Lbl_Durchbiegungsnachweis_Feld2.TabIndex = 7
        Me.Lbl_Durchbiegungsnachweis_Feld2.Text = "w,fin,rare - w,Q,inst,rare:"
        '
        'EtaPanel_Durchbiegungsnachweis2
        '
        Me.EtaPanel_Durchbiegungsnachweis2.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Durchbiegungsnachweis2.Caption = Nothing
        Me.EtaPanel_Durchbiegungsnachweis2.Location = New System.Drawing.Point(709, 110)
        Me.EtaPanel_Durchbiegungsnachweis2.Name = "EtaPanel_Durchbiegungsnachweis2"
        Me.EtaPanel_Durchbiegungsnachweis2.Size = New System.Drawing.Size(145, 21)
        Me.EtaPanel_Durchbiegungsnachweis2.TabIndex = 6
        Me.EtaPanel_Durchbiegungsnachweis2.Value = 0.0R
        '
        'Lbl_Durchbiegungsnachweis_Feld1
        '
        Me.Lbl_Durchbiegungsnachweis_Feld1.AutoSize = True
        Me.Lbl_Durchbiegungsnachweis_Feld1.Location = New System.Drawing.Point(558, 84)
        Me.Lbl_Durchbiegungsnachweis_Feld1.Name = "Lbl_Durchbiegungsnachweis_Feld1"
        Me.Lbl_Durchbiegungsnachweis_Feld1.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Durchbiegungsnachweis_Feld1.TabIndex = 5
        Me.Lbl_Durchbiegungsnachweis_Feld1.Text = "w,Q,inst:"
        '
        'EtaPanel_Durchbiegungsnachweis1
        '
        Me.EtaPanel_Durchbiegungsnachweis1.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Durchbiegungsnachweis1.Caption = Nothing
        Me.EtaPanel_Durchbiegungsnachweis1.Location = New System.Drawing.Point(709, 76)
        Me.EtaPanel_Durchbiegungsnachweis1.Name = "EtaPanel_Durchbiegungsnachweis1"
        Me.EtaPanel_Durchbiegungsnachweis1.Size = New System.Drawing.Size(145, 21)
        Me.EtaPanel_Durchbiegungsnachweis1.TabIndex = 4
        Me.EtaPanel_Durchbiegungsnachweis1.Value = 0.0R
        '
        'Lbl_Gebrauchtauglichkeit_Ausnutzung
        '
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.AutoSize = True
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Location = New System.Drawing.Point(558, 38)
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Name = "Lbl_Gebrauchtauglichkeit_Ausnutzung"
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Size = New System.Drawing.Size(221, 13)
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.TabIndex = 3
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Text = "Ausnutzung bezüglich der Grenzwerte"
        '
        'Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil
        '
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.AutoSize = True
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Location = New System.Drawing.Point(7, 19)
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Name = "Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil"
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Size = New System.Drawing.Size(104, 13)
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.TabIndex = 1
        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Text = "Durchbiegungsanteil"
        '
        'ComboBox_Durchbiegungsanteile
        '
        Me.ComboBox_Durchbiegungsanteile.FormattingEnabled = True
        Me.ComboBox_Durchbiegungsanteile.Location = New System.Drawing.Point(6, 38)
        Me.ComboBox_Durchbiegungsanteile.Name = "ComboBox_Durchbiegungsanteile"
        Me.ComboBox_Durchbiegungsanteile.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox_Durchbiegungsanteile.TabIndex = 0
        '
        'TabPage_Stahlbeton
        '
        Me.TabPage_Stahlbeton.Controls.Add(Me.GrpBox_Bewehrungswahl)
        Me.TabPage_Stahlbeton.Controls.Add(Me.GroupBox_Stahlbetonnachweis_Eingangswerte)
        Me.TabPage_Stahlbeton.Controls.Add(Me.PictureBox_SkizzeStb)
        Me.TabPage_Stahlbeton.Controls.Add(Me.PictureBox_LegendeStahlbeton)
        Me.TabPage_Stahlbeton.Controls.Add(Me.Lbl_Stahlbeton_Ueberschrift)
        Me.TabPage_Stahlbeton.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Stahlbeton.Name = "TabPage_Stahlbeton"
        Me.TabPage_Stahlbeton.Size = New System.Drawing.Size(905, 630)
        Me.TabPage_Stahlbeton.TabIndex = 5
        Me.TabPage_Stahlbeton.Text = "Stahlbeton"
        Me.TabPage_Stahlbeton.UseVisualStyleBackColor = True
        '
        'GrpBox_Bewehrungswahl
        '
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StahlbetonSmileyLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_Stb_NachweisOK)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Cbx_Stb_StabdurchmesserQuer)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label82)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label83)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label84)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label85)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_VorhQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StababstandQuerrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_vorhQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_StababstandQuer)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_ErfQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StabdurchmesserQuerrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_ErfQuerbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label81)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label80)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label79)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Label78)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_VorhLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StababstandTragrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_vorhLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_StababstandLaengs)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_Stb_DurchmesserLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Tbx_ErfAs)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_StabdurchmesserTragrichtung)
        Me.GrpBox_Bewehrungswahl.Controls.Add(Me.Lbl_StbBeton_ErfLaengsbewehrung)
        Me.GrpBox_Bewehrungswahl.Location = New System.Drawing.Point(15, 461)
        Me.GrpBox_Bewehrungswahl.Name = "GrpBox_Bewehrungswahl"
        Me.GrpBox_Bewehrungswahl.Size = New System.Drawing.Size(861, 137)
        Me.GrpBox_Bewehrungswahl.TabIndex = 4
        Me.GrpBox_Bewehrungswahl.TabStop = False
        Me.GrpBox_Bewehrungswahl.Text = "Bewehrungswahl"
        '
        'Lbl_StahlbetonSmileyLaengsbewehrung
        '
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.Location = New System.Drawing.Point(733, 62)
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.MinimumSize = New System.Drawing.Size(25, 25)
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.Name = "Lbl_StahlbetonSmileyLaengsbewehrung"
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.Size = New System.Drawing.Size(77, 41)
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.TabIndex = 26
        Me.Lbl_StahlbetonSmileyLaengsbewehrung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Stb_NachweisOK
        '
        Me.Lbl_Stb_NachweisOK.AutoSize = True
        Me.Lbl_Stb_NachweisOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stb_NachweisOK.Location = New System.Drawing.Point(718, 26)
        Me.Lbl_Stb_NachweisOK.Name = "Lbl_Stb_NachweisOK"
        Me.Lbl_Stb_NachweisOK.Size = New System.Drawing.Size(107, 16)
        Me.Lbl_Stb_NachweisOK.TabIndex = 25
        Me.Lbl_Stb_NachweisOK.Text = "Nachweis OK?"
        '
        'Cbx_Stb_StabdurchmesserQuer
        '
        Me.Cbx_Stb_StabdurchmesserQuer.FormattingEnabled = True
        Me.Cbx_Stb_StabdurchmesserQuer.Items.AddRange(New Object() {"6", "7", "8", "10", "12", "14", "16", "20"})
        Me.Cbx_Stb_StabdurchmesserQuer.Location = New System.Drawing.Point(564, 48)
        Me.Cbx_Stb_StabdurchmesserQuer.Name = "Cbx_Stb_StabdurchmesserQuer"
        Me.Cbx_Stb_StabdurchmesserQuer.Size = New System.Drawing.Size(64, 21)
        Me.Cbx_Stb_StabdurchmesserQuer.TabIndex = 24
        Me.Cbx_Stb_StabdurchmesserQuer.Text = "6"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(634, 103)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 13)
        Me.Label82.TabIndex = 23
        Me.Label82.Text = "cm²/m"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(634, 77)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(21, 13)
        Me.Label83.TabIndex = 22
        Me.Label83.Text = "cm"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(634, 51)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(23, 13)
        Me.Label84.TabIndex = 21
        Me.Label84.Text = "mm"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(634, 25)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 13)
        Me.Label85.TabIndex = 20
        Me.Label85.Text = "cm²/m"
        '
        'Lbl_StbBeton_VorhQuerbewehrung
        '
        Me.Lbl_StbBeton_VorhQuerbewehrung.AutoSize = True
        Me.Lbl_StbBeton_VorhQuerbewehrung.Location = New System.Drawing.Point(366, 103)
        Me.Lbl_StbBeton_VorhQuerbewehrung.Name = "Lbl_StbBeton_VorhQuerbewehrung"
        Me.Lbl_StbBeton_VorhQuerbewehrung.Size = New System.Drawing.Size(143, 13)
        Me.Lbl_StbBeton_VorhQuerbewehrung.TabIndex = 19
        Me.Lbl_StbBeton_VorhQuerbewehrung.Text = "vorhandene Querbewehrung"
        '
        'Lbl_StbBeton_StababstandQuerrichtung
        '
        Me.Lbl_StbBeton_StababstandQuerrichtung.AutoSize = True
        Me.Lbl_StbBeton_StababstandQuerrichtung.Location = New System.Drawing.Point(366, 77)
        Me.Lbl_StbBeton_StababstandQuerrichtung.Name = "Lbl_StbBeton_StababstandQuerrichtung"
        Me.Lbl_StbBeton_StababstandQuerrichtung.Size = New System.Drawing.Size(131, 13)
        Me.Lbl_StbBeton_StababstandQuerrichtung.TabIndex = 18
        Me.Lbl_StbBeton_StababstandQuerrichtung.Text = "Stababstand Querrichtung"
        '
        'Tbx_Stb_vorhQuerbewehrung
        '
        Me.Tbx_Stb_vorhQuerbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_Stb_vorhQuerbewehrung.Location = New System.Drawing.Point(564, 100)
        Me.Tbx_Stb_vorhQuerbewehrung.Name = "Tbx_Stb_vorhQuerbewehrung"
        Me.Tbx_Stb_vorhQuerbewehrung.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_vorhQuerbewehrung.TabIndex = 17
        Me.Tbx_Stb_vorhQuerbewehrung.Text = "0"
        Me.Tbx_Stb_vorhQuerbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_StababstandQuer
        '
        Me.Tbx_Stb_StababstandQuer.BackColor = System.Drawing.SystemColors.Window
        Me.Tbx_Stb_StababstandQuer.Location = New System.Drawing.Point(564, 74)
        Me.Tbx_Stb_StababstandQuer.Name = "Tbx_Stb_StababstandQuer"
        Me.Tbx_Stb_StababstandQuer.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_StababstandQuer.TabIndex = 16
        Me.Tbx_Stb_StababstandQuer.Text = "15"
        Me.Tbx_Stb_StababstandQuer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_ErfQuerbewehrung
        '
        Me.Tbx_Stb_ErfQuerbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Tbx_Stb_ErfQuerbewehrung.Location = New System.Drawing.Point(564, 22)
        Me.Tbx_Stb_ErfQuerbewehrung.Name = "Tbx_Stb_ErfQuerbewehrung"
        Me.Tbx_Stb_ErfQuerbewehrung.Size = New System.Drawing.Size(64, 20)
        Me.Tbx_Stb_ErfQuerbewehrung.TabIndex = 14
        Me.Tbx_Stb_ErfQuerbewehrung.Text = "0"
        Me.Tbx_Stb_ErfQuerbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_StbBeton_StabdurchmesserQuerrichtung
        '
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.AutoSize = True
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Location = New System.Drawing.Point(366, 51)
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Name = "Lbl_StbBeton_StabdurchmesserQuerrichtung"
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Size = New System.Drawing.Size(153, 13)
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.TabIndex = 13
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Text = "Stabdurchmesser Querrichtung"
        '
        'Lbl_StbBeton_ErfQuerbewehrung
        '
        Me.Lbl_StbBeton_ErfQuerbewehrung.AutoSize = True
        Me.Lbl_StbBeton_ErfQuerbewehrung.Location = New System.Drawing.Point(366, 25)
        Me.Lbl_StbBeton_ErfQuerbewehrung.Name = "Lbl_StbBeton_ErfQuerbewehrung"
        Me.Lbl_StbBeton_ErfQuerbewehrung.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_StbBeton_ErfQuerbewehrung.TabIndex = 12
        Me.Lbl_StbBeton_ErfQuerbewehrung.Text = "erforderliche Querbewehrung"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(275, 103)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 13)
        Me.Label81.TabIndex = 11
        Me.Label81.Text = "cm²/m"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(275, 77)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(21, 13)
        Me.Label80.TabIndex = 10
        Me.Label80.Text = "cm"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(275, 51)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(23, 13)
        Me.Label79.TabIndex = 9
        Me.Label79.Text = "mm"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(275, 25)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(37, 13)
    End Sub

End Class
