Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Benötigte Designerfunktion - nicht ändern oder verschieben
    ''' Diese Prozedur mit dem Code-Editor ändern
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'Lastfallnummer
        '
        Me.Lastfallnummer.ReadOnly = True
        Me.Lastfallnummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Lastfallnummer.Width = 40
        '
        'Lasttyp
        '
        Me.Lasttyp.HeaderText = "Lasttyp"
        Me.Lasttyp.Name = "Lasttyp"
        Me.Lasttyp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lasttyp.Width = 120
        '
        'Betrag
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Betrag.DefaultCellStyle = DataGridViewCellStyle6
        Me.Betrag.HeaderText = "Betrag [kN, kN/m²]"
        Me.Betrag.Name = "Betrag"
        Me.Betrag.Width = 70
        '
        'Position
        '
        Me.Position.HeaderText = "Position"
        Me.Position.Name = "Position"
        Me.Position.Width = 60
        '
        'Laenge
        '
        Me.Laenge.HeaderText = "Länge"
        Me.Laenge.Name = "Laenge"
        Me.Laenge.Width = 60
        '
        'Kled
        '
        Me.Kled.HeaderText = "KLED"
        Me.Kled.Name = "Kled"
        Me.Kled.Width = 70
        '
        'Kategorie
        '
        Me.Kategorie.HeaderText = "Kategorie"
        Me.Kategorie.Name = "Kategorie"
        Me.Kategorie.Width = 200
        '
        'psi0
        '
        Me.psi0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = Nothing
        Me.psi0.DefaultCellStyle = DataGridViewCellStyle7
        Me.psi0.HeaderText = "ψ0"
        Me.psi0.Name = "psi0"
        Me.psi0.Width = 48
        '
        'psi1
        '
        Me.psi1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.psi1.DefaultCellStyle = DataGridViewCellStyle8
        Me.psi1.HeaderText = "ψ1"
        Me.psi1.Name = "psi1"
        Me.psi1.Width = 48
        '
        'psi2
        '
        Me.psi2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.psi2.DefaultCellStyle = DataGridViewCellStyle9
        Me.psi2.HeaderText = "ψ2"
        Me.psi2.Name = "psi2"
        Me.psi2.Width = 48
        '
        'Herkunft
        '
        Me.Herkunft.HeaderText = "Herkunft"
        Me.Herkunft.Name = "Herkunft"
        Me.Herkunft.Width = 120
        '
        'PicBox_Belastung
        '
        Me.PicBox_Belastung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PicBox_Belastung.BackColor = System.Drawing.SystemColors.Window
        Me.PicBox_Belastung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBox_Belastung.Location = New System.Drawing.Point(6, 3)
        Me.PicBox_Belastung.Name = "PicBox_Belastung"
        Me.PicBox_Belastung.Size = New System.Drawing.Size(880, 284)
        Me.PicBox_Belastung.TabIndex = 0
        Me.PicBox_Belastung.TabStop = False
        '
        'TabPage_Biegezug
        '
        Me.TabPage_Biegezug.Controls.Add(Me.Lbl_Stuetzbereich_HinweisEinfeld)
        Me.TabPage_Biegezug.Controls.Add(Me.Lbl_Stuetzbewehrung_PosHilfe)
        Me.TabPage_Biegezug.Controls.Add(Me.Btn_Stuetzbewehrung_As_uebernehmen)
        Me.TabPage_Biegezug.Controls.Add(Me.ZustandI_Btn_Berechnung)
        Me.TabPage_Biegezug.Controls.Add(Me.GrpBox_Bewehrung_Biegezugbereich)
        Me.TabPage_Biegezug.Controls.Add(Me.GroupBox_Stuetzbewehrung)
        Me.TabPage_Biegezug.Controls.Add(Me.Tracker_Stuetzbewehrung)
        Me.TabPage_Biegezug.Controls.Add(Me.CurveErfAs)
        Me.TabPage_Biegezug.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Biegezug.Name = "TabPage_Biegezug"
        Me.TabPage_Biegezug.Size = New System.Drawing.Size(905, 630)
        Me.TabPage_Biegezug.TabIndex = 10
        Me.TabPage_Biegezug.Text = "Bewehrung Biegezugbereich"
        Me.TabPage_Biegezug.UseVisualStyleBackColor = True
        '
        'Lbl_Stuetzbereich_HinweisEinfeld
        '
        Me.Lbl_Stuetzbereich_HinweisEinfeld.BackColor = System.Drawing.Color.LightGray
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Name = "Lbl_Stuetzbereich_HinweisEinfeld"
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Size = New System.Drawing.Size(905, 630)
        Me.Lbl_Stuetzbereich_HinweisEinfeld.TabIndex = 4
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Text = "Eine Biegezugbemessung ist bei Einfeldträgern nicht erforderlich!"
        Me.Lbl_Stuetzbereich_HinweisEinfeld.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Stuetzbereich_HinweisEinfeld.Visible = False
        '
        'Lbl_Stuetzbewehrung_PosHilfe
        '
        Me.Lbl_Stuetzbewehrung_PosHilfe.AutoSize = True
        Me.Lbl_Stuetzbewehrung_PosHilfe.Location = New System.Drawing.Point(596, 263)
        Me.Lbl_Stuetzbewehrung_PosHilfe.Name = "Lbl_Stuetzbewehrung_PosHilfe"
        Me.Lbl_Stuetzbewehrung_PosHilfe.Size = New System.Drawing.Size(246, 26)
        Me.Lbl_Stuetzbewehrung_PosHilfe.TabIndex = 10
        Me.Lbl_Stuetzbewehrung_PosHilfe.Text = "Positionierungshilfe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Werte können mit * - Button übernommen werden)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Btn_Stuetzbewehrung_As_uebernehmen
        '
        Me.Btn_Stuetzbewehrung_As_uebernehmen.Location = New System.Drawing.Point(599, 364)
        Me.Btn_Stuetzbewehrung_As_uebernehmen.Name = "Btn_Stuetzbewehrung_As_uebernehmen"
        Me.Btn_Stuetzbewehrung_As_uebernehmen.Size = New System.Drawing.Size(277, 33)
        Me.Btn_Stuetzbewehrung_As_uebernehmen.TabIndex = 7
        Me.Btn_Stuetzbewehrung_As_uebernehmen.Text = "Werte für Berechnung übernehmen!"
        Me.Btn_Stuetzbewehrung_As_uebernehmen.UseVisualStyleBackColor = True
        '
        'ZustandI_Btn_Berechnung
        '
        Me.ZustandI_Btn_Berechnung.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ZustandI_Btn_Berechnung.Location = New System.Drawing.Point(599, 218)
        Me.ZustandI_Btn_Berechnung.Name = "ZustandI_Btn_Berechnung"
        Me.ZustandI_Btn_Berechnung.Size = New System.Drawing.Size(277, 33)
        Me.ZustandI_Btn_Berechnung.TabIndex = 6
        Me.ZustandI_Btn_Berechnung.Text = "erforderliche Biegezugbewehrung berechnen!"
        Me.ZustandI_Btn_Berechnung.UseVisualStyleBackColor = False
        '
        'GrpBox_Bewehrung_Biegezugbereich
        '
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label126)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As2bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung2_String_bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label128)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As2von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung2_String_von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label130)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As2)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_As2)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.CheckBox_StuetzbewehrungGestaffelt)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label124)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As1bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_String_bis)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Abstand_vom_linken_Traegerende)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label122)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As1von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_String_von)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label133)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_zs1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_zs1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Label134)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Tbx_Stuetzbewehrung_As1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Controls.Add(Me.Lbl_Stuetzbewehrung1_As1)
        Me.GrpBox_Bewehrung_Biegezugbereich.Enabled = False
        Me.GrpBox_Bewehrung_Biegezugbereich.Location = New System.Drawing.Point(21, 218)
        Me.GrpBox_Bewehrung_Biegezugbereich.Name = "GrpBox_Bewehrung_Biegezugbereich"
        Me.GrpBox_Bewehrung_Biegezugbereich.Size = New System.Drawing.Size(569, 180)
        Me.GrpBox_Bewehrung_Biegezugbereich.TabIndex = 4
        Me.GrpBox_Bewehrung_Biegezugbereich.TabStop = False
        Me.GrpBox_Bewehrung_Biegezugbereich.Text = "Bewehrung Biegezugbereich"
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As2bis
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Enabled = False
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Location = New System.Drawing.Point(446, 150)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As2bis"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.TabIndex = 51
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2bis.UseVisualStyleBackColor = True
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(539, 153)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(15, 13)
        Me.Label126.TabIndex = 50
        Me.Label126.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As2bis
        '
        Me.Tbx_Stuetzbewehrung_As2bis.Enabled = False
        Me.Tbx_Stuetzbewehrung_As2bis.Location = New System.Drawing.Point(472, 150)
        Me.Tbx_Stuetzbewehrung_As2bis.Name = "Tbx_Stuetzbewehrung_As2bis"
        Me.Tbx_Stuetzbewehrung_As2bis.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As2bis.TabIndex = 49
        Me.Tbx_Stuetzbewehrung_As2bis.Text = "0"
        Me.Tbx_Stuetzbewehrung_As2bis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung2_String_bis
        '
        Me.Lbl_Stuetzbewehrung2_String_bis.AutoSize = True
        Me.Lbl_Stuetzbewehrung2_String_bis.Location = New System.Drawing.Point(407, 153)
        Me.Lbl_Stuetzbewehrung2_String_bis.Name = "Lbl_Stuetzbewehrung2_String_bis"
        Me.Lbl_Stuetzbewehrung2_String_bis.Size = New System.Drawing.Size(23, 13)
        Me.Lbl_Stuetzbewehrung2_String_bis.TabIndex = 48
        Me.Lbl_Stuetzbewehrung2_String_bis.Text = "bis:"
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As2von
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Enabled = False
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Location = New System.Drawing.Point(279, 150)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As2von"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.TabIndex = 47
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As2von.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(372, 153)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(15, 13)
        Me.Label128.TabIndex = 46
        Me.Label128.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As2von
        '
        Me.Tbx_Stuetzbewehrung_As2von.Enabled = False
        Me.Tbx_Stuetzbewehrung_As2von.Location = New System.Drawing.Point(305, 150)
        Me.Tbx_Stuetzbewehrung_As2von.Name = "Tbx_Stuetzbewehrung_As2von"
        Me.Tbx_Stuetzbewehrung_As2von.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As2von.TabIndex = 45
        Me.Tbx_Stuetzbewehrung_As2von.Text = "0"
        Me.Tbx_Stuetzbewehrung_As2von.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung2_String_von
        '
        Me.Lbl_Stuetzbewehrung2_String_von.AutoSize = True
        Me.Lbl_Stuetzbewehrung2_String_von.Location = New System.Drawing.Point(237, 153)
        Me.Lbl_Stuetzbewehrung2_String_von.Name = "Lbl_Stuetzbewehrung2_String_von"
        Me.Lbl_Stuetzbewehrung2_String_von.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_Stuetzbewehrung2_String_von.TabIndex = 44
        Me.Lbl_Stuetzbewehrung2_String_von.Text = "von:"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(140, 153)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(24, 13)
        Me.Label130.TabIndex = 43
        Me.Label130.Text = "cm²"
        '
        'Tbx_Stuetzbewehrung_As2
        '
        Me.Tbx_Stuetzbewehrung_As2.Enabled = False
        Me.Tbx_Stuetzbewehrung_As2.Location = New System.Drawing.Point(73, 150)
        Me.Tbx_Stuetzbewehrung_As2.Name = "Tbx_Stuetzbewehrung_As2"
        Me.Tbx_Stuetzbewehrung_As2.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As2.TabIndex = 42
        Me.Tbx_Stuetzbewehrung_As2.Text = "0"
        Me.Tbx_Stuetzbewehrung_As2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_As2
        '
        Me.Lbl_Stuetzbewehrung1_As2.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_As2.Location = New System.Drawing.Point(16, 153)
        Me.Lbl_Stuetzbewehrung1_As2.Name = "Lbl_Stuetzbewehrung1_As2"
        Me.Lbl_Stuetzbewehrung1_As2.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Stuetzbewehrung1_As2.TabIndex = 41
        Me.Lbl_Stuetzbewehrung1_As2.Text = "As2 = "
        '
        'CheckBox_StuetzbewehrungGestaffelt
        '
        Me.CheckBox_StuetzbewehrungGestaffelt.AutoSize = True
        Me.CheckBox_StuetzbewehrungGestaffelt.Location = New System.Drawing.Point(20, 127)
        Me.CheckBox_StuetzbewehrungGestaffelt.Name = "CheckBox_StuetzbewehrungGestaffelt"
        Me.CheckBox_StuetzbewehrungGestaffelt.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox_StuetzbewehrungGestaffelt.TabIndex = 40
        Me.CheckBox_StuetzbewehrungGestaffelt.Text = "Stützbewehrung staffeln"
        Me.CheckBox_StuetzbewehrungGestaffelt.UseVisualStyleBackColor = True
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As1bis
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Location = New System.Drawing.Point(446, 97)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As1bis"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.TabIndex = 39
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1bis.UseVisualStyleBackColor = True
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(539, 100)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(15, 13)
        Me.Label124.TabIndex = 38
        Me.Label124.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As1bis
        '
        Me.Tbx_Stuetzbewehrung_As1bis.Location = New System.Drawing.Point(472, 97)
        Me.Tbx_Stuetzbewehrung_As1bis.Name = "Tbx_Stuetzbewehrung_As1bis"
        Me.Tbx_Stuetzbewehrung_As1bis.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As1bis.TabIndex = 37
        Me.Tbx_Stuetzbewehrung_As1bis.Text = "0"
        Me.Tbx_Stuetzbewehrung_As1bis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_String_bis
        '
        Me.Lbl_Stuetzbewehrung1_String_bis.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_String_bis.Location = New System.Drawing.Point(407, 100)
        Me.Lbl_Stuetzbewehrung1_String_bis.Name = "Lbl_Stuetzbewehrung1_String_bis"
        Me.Lbl_Stuetzbewehrung1_String_bis.Size = New System.Drawing.Size(23, 13)
        Me.Lbl_Stuetzbewehrung1_String_bis.TabIndex = 36
        Me.Lbl_Stuetzbewehrung1_String_bis.Text = "bis:"
        '
        'Btn_Stuetzbewehrung_PosUebernehmen_As1von
        '
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Location = New System.Drawing.Point(279, 97)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Name = "Btn_Stuetzbewehrung_PosUebernehmen_As1von"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Size = New System.Drawing.Size(20, 20)
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.TabIndex = 35
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.Text = "*"
        Me.Btn_Stuetzbewehrung_PosUebernehmen_As1von.UseVisualStyleBackColor = True
        '
        'Lbl_Abstand_vom_linken_Traegerende
        '
        Me.Lbl_Abstand_vom_linken_Traegerende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Abstand_vom_linken_Traegerende.Location = New System.Drawing.Point(286, 45)
        Me.Lbl_Abstand_vom_linken_Traegerende.Name = "Lbl_Abstand_vom_linken_Traegerende"
        Me.Lbl_Abstand_vom_linken_Traegerende.Size = New System.Drawing.Size(276, 40)
        Me.Lbl_Abstand_vom_linken_Traegerende.TabIndex = 34
        Me.Lbl_Abstand_vom_linken_Traegerende.Text = "Abstand vom linken Trägerende:"
        Me.Lbl_Abstand_vom_linken_Traegerende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(372, 100)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(15, 13)
        Me.Label122.TabIndex = 33
        Me.Label122.Text = "m"
        '
        'Tbx_Stuetzbewehrung_As1von
        '
        Me.Tbx_Stuetzbewehrung_As1von.Location = New System.Drawing.Point(305, 97)
        Me.Tbx_Stuetzbewehrung_As1von.Name = "Tbx_Stuetzbewehrung_As1von"
        Me.Tbx_Stuetzbewehrung_As1von.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As1von.TabIndex = 32
        Me.Tbx_Stuetzbewehrung_As1von.Text = "0"
        Me.Tbx_Stuetzbewehrung_As1von.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_String_von
        '
        Me.Lbl_Stuetzbewehrung1_String_von.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_String_von.Location = New System.Drawing.Point(237, 100)
        Me.Lbl_Stuetzbewehrung1_String_von.Name = "Lbl_Stuetzbewehrung1_String_von"
        Me.Lbl_Stuetzbewehrung1_String_von.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_Stuetzbewehrung1_String_von.TabIndex = 31
        Me.Lbl_Stuetzbewehrung1_String_von.Text = "von:"
        '
        'Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich
        '
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.AutoSize = True
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Location = New System.Drawing.Point(16, 23)
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Name = "Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich"
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Size = New System.Drawing.Size(361, 13)
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.TabIndex = 30
        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Text = "Schwerpunktsabstand der Bewehrung des Stützbereiches (zs):"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(539, 24)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(23, 13)
        Me.Label133.TabIndex = 17
        Me.Label133.Text = "mm"
        '
        'Tbx_zs1
        '
        Me.Tbx_zs1.BackColor = System.Drawing.SystemColors.Window
        Me.Tbx_zs1.Location = New System.Drawing.Point(472, 20)
        Me.Tbx_zs1.Name = "Tbx_zs1"
        Me.Tbx_zs1.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_zs1.TabIndex = 16
        Me.Tbx_zs1.Text = "0"
        Me.Tbx_zs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_zs1
        '
        Me.Lbl_zs1.AutoSize = True
        Me.Lbl_zs1.Location = New System.Drawing.Point(434, 23)
        Me.Lbl_zs1.Name = "Lbl_zs1"
        Me.Lbl_zs1.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_zs1.TabIndex = 15
        Me.Lbl_zs1.Text = "zs = "
        '
        'Lbl_Stuetzbewehrung
        '
        Me.Lbl_Stuetzbewehrung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Stuetzbewehrung.Location = New System.Drawing.Point(16, 45)
        Me.Lbl_Stuetzbewehrung.Name = "Lbl_Stuetzbewehrung"
        Me.Lbl_Stuetzbewehrung.Size = New System.Drawing.Size(249, 40)
        Me.Lbl_Stuetzbewehrung.TabIndex = 14
        Me.Lbl_Stuetzbewehrung.Text = "gewählte Stützbewehrung:"
        Me.Lbl_Stuetzbewehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(140, 100)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(24, 13)
        Me.Label134.TabIndex = 4
        Me.Label134.Text = "cm²"
        '
        'Tbx_Stuetzbewehrung_As1
        '
        Me.Tbx_Stuetzbewehrung_As1.Location = New System.Drawing.Point(73, 97)
        Me.Tbx_Stuetzbewehrung_As1.Name = "Tbx_Stuetzbewehrung_As1"
        Me.Tbx_Stuetzbewehrung_As1.Size = New System.Drawing.Size(61, 20)
        Me.Tbx_Stuetzbewehrung_As1.TabIndex = 3
        Me.Tbx_Stuetzbewehrung_As1.Text = "0"
        Me.Tbx_Stuetzbewehrung_As1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stuetzbewehrung1_As1
        '
        Me.Lbl_Stuetzbewehrung1_As1.AutoSize = True
        Me.Lbl_Stuetzbewehrung1_As1.Location = New System.Drawing.Point(16, 100)
        Me.Lbl_Stuetzbewehrung1_As1.Name = "Lbl_Stuetzbewehrung1_As1"
        Me.Lbl_Stuetzbewehrung1_As1.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Stuetzbewehrung1_As1.TabIndex = 1
        Me.Lbl_Stuetzbewehrung1_As1.Text = "As1 = "
        '
        'GroupBox_Stuetzbewehrung
        '
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.DGV_BrandschutzStb)
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.Lbl_Hinweis)
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.Lbl_Biegezug_Hinweis)
        Me.GroupBox_Stuetzbewehrung.Controls.Add(Me.PicBox_LegendeStb)
        Me.GroupBox_Stuetzbewehrung.Location = New System.Drawing.Point(21, 3)
        Me.GroupBox_Stuetzbewehrung.Name = "GroupBox_Stuetzbewehrung"
        Me.GroupBox_Stuetzbewehrung.Size = New System.Drawing.Size(855, 209)
        Me.GroupBox_Stuetzbewehrung.TabIndex = 2
        Me.GroupBox_Stuetzbewehrung.TabStop = False
        Me.GroupBox_Stuetzbewehrung.Text = "Bemessung Betonplatte im Biegezugbereich"
        '
        'DGV_BrandschutzStb
        '
        Me.DGV_BrandschutzStb.AllowUserToAddRows = False
        Me.DGV_BrandschutzStb.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_BrandschutzStb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_BrandschutzStb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_BrandschutzStb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Feuerwiderstandsklasse, Me.Plattendicke, Me.a})
        Me.DGV_BrandschutzStb.Location = New System.Drawing.Point(11, 39)
        Me.DGV_BrandschutzStb.Name = "DGV_BrandschutzStb"
        Me.DGV_BrandschutzStb.ReadOnly = True
        Me.DGV_BrandschutzStb.RowHeadersVisible = False
        Me.DGV_BrandschutzStb.Size = New System.Drawing.Size(450, 78)
        Me.DGV_BrandschutzStb.TabIndex = 3
        '
        'Feuerwiderstandsklasse
        '
        Me.Feuerwiderstandsklasse.Frozen = True
        Me.Feuerwiderstandsklasse.HeaderText = "Feuerwiderstandsklasse"
        Me.Feuerwiderstandsklasse.Name = "Feuerwiderstandsklasse"
        Me.Feuerwiderstandsklasse.ReadOnly = True
        Me.Feuerwiderstandsklasse.Width = 150
        '
        'Plattendicke
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Plattendicke.DefaultCellStyle = DataGridViewCellStyle11
        Me.Plattendicke.Frozen = True
        Me.Plattendicke.HeaderText = "min. Plattendicke [mm]"
        Me.Plattendicke.Name = "Plattendicke"
        Me.Plattendicke.ReadOnly = True
        Me.Plattendicke.Width = 150
        '
        'a
        '
        Me.a.Frozen = True
        Me.a.HeaderText = "min. Achsabstand a [mm]"
        Me.a.Name = "a"
        Me.a.ReadOnly = True
        Me.a.Width = 150
        '
        'Lbl_Hinweis
        '
        Me.Lbl_Hinweis.AutoSize = True
        Me.Lbl_Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Hinweis.Location = New System.Drawing.Point(8, 16)
        Me.Lbl_Hinweis.Name = "Lbl_Hinweis"
        Me.Lbl_Hinweis.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Hinweis.TabIndex = 2
        Me.Lbl_Hinweis.Text = "Hinweis"
        '
        'Lbl_Biegezug_Hinweis
        '
        Me.Lbl_Biegezug_Hinweis.Location = New System.Drawing.Point(8, 39)
        Me.Lbl_Biegezug_Hinweis.Name = "Lbl_Biegezug_Hinweis"
        Me.Lbl_Biegezug_Hinweis.Size = New System.Drawing.Size(461, 75)
        Me.Lbl_Biegezug_Hinweis.TabIndex = 1
        '
        'PicBox_LegendeStb
        '
        Me.PicBox_LegendeStb.Image = My.Resources.Resources.Stahlbeton_Stützmoment1
        Me.PicBox_LegendeStb.Location = New System.Drawing.Point(490, 33)
        Me.PicBox_LegendeStb.Name = "PicBox_LegendeStb"
        Me.PicBox_LegendeStb.Size = New System.Drawing.Size(347, 162)
        Me.PicBox_LegendeStb.TabIndex = 0
        Me.PicBox_LegendeStb.TabStop = False
        '
        'Tracker_Stuetzbewehrung
        '
        Me.Tracker_Stuetzbewehrung.IndexPunkt = 0
        Me.Tracker_Stuetzbewehrung.Location = New System.Drawing.Point(599, 295)
        Me.Tracker_Stuetzbewehrung.Name = "Tracker_Stuetzbewehrung"
        Me.Tracker_Stuetzbewehrung.Ort = 0.0R
        Me.Tracker_Stuetzbewehrung.PositionsText = "Position:"
        Me.Tracker_Stuetzbewehrung.Rechenpunkte = 50
        Me.Tracker_Stuetzbewehrung.Size = New System.Drawing.Size(277, 33)
        Me.Tracker_Stuetzbewehrung.TabIndex = 9
        Me.Tracker_Stuetzbewehrung.TraegerStuetzweite = 4000.0R
        '
        'CurveErfAs
        '
        Me.CurveErfAs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurveErfAs.Caption = "Biegezugbewehrung"
        Me.CurveErfAs.Curve = New Double() {0.0R}
        Me.CurveErfAs.CurveRange = 4000.0R
        Me.CurveErfAs.Deckungslinie = New Single() {0.0!}
        Me.CurveErfAs.DeckungslinieEnable = True
        Me.CurveErfAs.ExtrempunkteEnabe = True
        Me.CurveErfAs.Location = New System.Drawing.Point(18, 413)
        Me.CurveErfAs.Name = "CurveErfAs"
        Me.CurveErfAs.PolygonColor = System.Drawing.Color.DarkRed
        Me.CurveErfAs.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveErfAs.Size = New System.Drawing.Size(861, 178)
        Me.CurveErfAs.StartYFaktor = 0.2!
        Me.CurveErfAs.TabIndex = 8
        Me.CurveErfAs.TrackIndex = 0
        Me.CurveErfAs.Unit = " cm²"
        Me.CurveErfAs.UnitFactor = 1000
        '
        'TabPage_Verbinderanordnung
        '
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Verbinderanordnung_PicBox_Iteration)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Btn_Verbinderanordnung_Berechnung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.PicBox_Schubdeckung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.PicBox_Verbinderanordnung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_EtaSchraubenumriss)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_EtaSchub)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_EtaRandHolz)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label19)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label18)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label17)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label16)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label15)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label14)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label13)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label12)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label11)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Label9)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_Abstaende)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp10)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp09)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp08)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp07)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp06)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp05)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp04)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp03)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp02)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.NumUp01)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Cbx_Verbinder_Verbindertyp)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_Verbindertyp)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_aktuelleAnzahl)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Btn_Verbinder_Symmetrie)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Gbx_Verbinder_Auflager)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.PictureBox_Verbinder_Queschnitt)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.Gbx_Verbinderandordung_Querrichtung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.EtaPanel_Verbinder_Schraubenumriss)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.EtaPanel_Verbinder_SchubSpannung)
        Me.TabPage_Verbinderanordnung.Controls.Add(Me.EtaPanel_Verbinder_RandSpannung)
        Me.TabPage_Verbinderanordnung.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Verbinderanordnung.Name = "TabPage_Verbinderanordnung"
        Me.TabPage_Verbinderanordnung.Size = New System.Drawing.Size(905, 630)
        Me.TabPage_Verbinderanordnung.TabIndex = 2
        Me.TabPage_Verbinderanordnung.Text = "Verbinderanordnung"
        Me.TabPage_Verbinderanordnung.UseVisualStyleBackColor = True
        '
        'Verbinderanordnung_PicBox_Iteration
        '
        Me.Verbinderanordnung_PicBox_Iteration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Verbinderanordnung_PicBox_Iteration.Location = New System.Drawing.Point(872, 209)
        Me.Verbinderanordnung_PicBox_Iteration.Name = "Verbinderanordnung_PicBox_Iteration"
        Me.Verbinderanordnung_PicBox_Iteration.Size = New System.Drawing.Size(30, 30)
        Me.Verbinderanordnung_PicBox_Iteration.TabIndex = 44
        Me.Verbinderanordnung_PicBox_Iteration.TabStop = False
        '
        'Btn_Verbinderanordnung_Berechnung
        '
        Me.Btn_Verbinderanordnung_Berechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Verbinderanordnung_Berechnung.Location = New System.Drawing.Point(624, 209)
        Me.Btn_Verbinderanordnung_Berechnung.Name = "Btn_Verbinderanordnung_Berechnung"
        Me.Btn_Verbinderanordnung_Berechnung.Size = New System.Drawing.Size(237, 28)
        Me.Btn_Verbinderanordnung_Berechnung.TabIndex = 43
        Me.Btn_Verbinderanordnung_Berechnung.Text = "Mehrfeldträger - System neu rechnen!"
        Me.Btn_Verbinderanordnung_Berechnung.UseVisualStyleBackColor = True
        '
        'PicBox_Schubdeckung
        '
        Me.PicBox_Schubdeckung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PicBox_Schubdeckung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBox_Schubdeckung.Location = New System.Drawing.Point(9, 456)
        Me.PicBox_Schubdeckung.Name = "PicBox_Schubdeckung"
        Me.PicBox_Schubdeckung.Size = New System.Drawing.Size(888, 166)
        Me.PicBox_Schubdeckung.TabIndex = 41
        Me.PicBox_Schubdeckung.TabStop = False
        '
        'PicBox_Verbinderanordnung
        '
        Me.PicBox_Verbinderanordnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicBox_Verbinderanordnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBox_Verbinderanordnung.ContextMenuStrip = Me.ContextMenuStrip_DXF
        Me.PicBox_Verbinderanordnung.Location = New System.Drawing.Point(9, 291)
        Me.PicBox_Verbinderanordnung.Name = "PicBox_Verbinderanordnung"
        Me.PicBox_Verbinderanordnung.Size = New System.Drawing.Size(888, 159)
        Me.PicBox_Verbinderanordnung.TabIndex = 40
        Me.PicBox_Verbinderanordnung.TabStop = False
        '
        'ContextMenuStrip_DXF
        '
        Me.ContextMenuStrip_DXF.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.export_dxf})
        Me.ContextMenuStrip_DXF.Name = "ContextMenuStrip_DXF"
        Me.ContextMenuStrip_DXF.Size = New System.Drawing.Size(134, 26)
        '
        'export_dxf
        '
        Me.export_dxf.Name = "export_dxf"
        Me.export_dxf.Size = New System.Drawing.Size(133, 22)
        Me.export_dxf.Text = "DXF-Export"
        '
        'Lbl_Verbinder_EtaSchraubenumriss
        '
        Me.Lbl_Verbinder_EtaSchraubenumriss.AutoSize = True
        Me.Lbl_Verbinder_EtaSchraubenumriss.Location = New System.Drawing.Point(405, 203)
        Me.Lbl_Verbinder_EtaSchraubenumriss.Name = "Lbl_Verbinder_EtaSchraubenumriss"
        Me.Lbl_Verbinder_EtaSchraubenumriss.Size = New System.Drawing.Size(147, 13)
        Me.Lbl_Verbinder_EtaSchraubenumriss.TabIndex = 39
        Me.Lbl_Verbinder_EtaSchraubenumriss.Text = "Ausnutzung Schraubenumriss"
        '
        'Lbl_Verbinder_EtaSchub
        '
        Me.Lbl_Verbinder_EtaSchub.AutoSize = True
        Me.Lbl_Verbinder_EtaSchub.Location = New System.Drawing.Point(209, 203)
        Me.Lbl_Verbinder_EtaSchub.Name = "Lbl_Verbinder_EtaSchub"
        Me.Lbl_Verbinder_EtaSchub.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_Verbinder_EtaSchub.TabIndex = 37
        Me.Lbl_Verbinder_EtaSchub.Text = "Ausnutzung Schubspannung"
        '
        'Lbl_Verbinder_EtaRandHolz
        '
        Me.Lbl_Verbinder_EtaRandHolz.AutoSize = True
        Me.Lbl_Verbinder_EtaRandHolz.Location = New System.Drawing.Point(12, 203)
        Me.Lbl_Verbinder_EtaRandHolz.Name = "Lbl_Verbinder_EtaRandHolz"
        Me.Lbl_Verbinder_EtaRandHolz.Size = New System.Drawing.Size(142, 13)
        Me.Lbl_Verbinder_EtaRandHolz.TabIndex = 35
        Me.Lbl_Verbinder_EtaRandHolz.Text = "Ausnutzung Randspannung "
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(829, 243)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 15)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "X"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(756, 243)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 15)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "IX"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(684, 243)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 15)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "VIII"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(615, 243)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 15)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "VII"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(548, 243)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 15)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "VI"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(479, 243)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 15)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "V"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(408, 243)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 15)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "IV"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(339, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 15)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "III"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(271, 243)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "II"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(206, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "I"
        '
        'Lbl_Verbinder_Abstaende
        '
        Me.Lbl_Verbinder_Abstaende.AutoSize = True
        Me.Lbl_Verbinder_Abstaende.Location = New System.Drawing.Point(14, 264)
        Me.Lbl_Verbinder_Abstaende.Name = "Lbl_Verbinder_Abstaende"
        Me.Lbl_Verbinder_Abstaende.Size = New System.Drawing.Size(99, 13)
        Me.Lbl_Verbinder_Abstaende.TabIndex = 23
        Me.Lbl_Verbinder_Abstaende.Text = "Verbinderabstände:"
        '
        'NumUp10
        '
        Me.NumUp10.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp10.Location = New System.Drawing.Point(813, 262)
        Me.NumUp10.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp10.Name = "NumUp10"
        Me.NumUp10.Size = New System.Drawing.Size(64, 20)
        Me.NumUp10.TabIndex = 22
        Me.NumUp10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp10.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp09
        '
        Me.NumUp09.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp09.Location = New System.Drawing.Point(743, 262)
        Me.NumUp09.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp09.Name = "NumUp09"
        Me.NumUp09.Size = New System.Drawing.Size(64, 20)
        Me.NumUp09.TabIndex = 21
        Me.NumUp09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp09.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp08
        '
        Me.NumUp08.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp08.Location = New System.Drawing.Point(673, 262)
        Me.NumUp08.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp08.Name = "NumUp08"
        Me.NumUp08.Size = New System.Drawing.Size(64, 20)
        Me.NumUp08.TabIndex = 20
        Me.NumUp08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp08.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp07
        '
        Me.NumUp07.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp07.Location = New System.Drawing.Point(603, 262)
        Me.NumUp07.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp07.Name = "NumUp07"
        Me.NumUp07.Size = New System.Drawing.Size(64, 20)
        Me.NumUp07.TabIndex = 19
        Me.NumUp07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp07.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp06
        '
        Me.NumUp06.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp06.Location = New System.Drawing.Point(533, 262)
        Me.NumUp06.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp06.Name = "NumUp06"
        Me.NumUp06.Size = New System.Drawing.Size(64, 20)
        Me.NumUp06.TabIndex = 18
        Me.NumUp06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp06.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp05
        '
        Me.NumUp05.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp05.Location = New System.Drawing.Point(463, 262)
        Me.NumUp05.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp05.Name = "NumUp05"
        Me.NumUp05.Size = New System.Drawing.Size(64, 20)
        Me.NumUp05.TabIndex = 17
        Me.NumUp05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp05.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp04
        '
        Me.NumUp04.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp04.Location = New System.Drawing.Point(393, 262)
        Me.NumUp04.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp04.Name = "NumUp04"
        Me.NumUp04.Size = New System.Drawing.Size(64, 20)
        Me.NumUp04.TabIndex = 16
    End Sub

End Class
