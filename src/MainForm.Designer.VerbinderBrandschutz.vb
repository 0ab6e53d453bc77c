Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'NumUp04
        '
        Me.NumUp04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp04.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp03
        '
        Me.NumUp03.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp03.Location = New System.Drawing.Point(323, 262)
        Me.NumUp03.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp03.Name = "NumUp03"
        Me.NumUp03.Size = New System.Drawing.Size(64, 20)
        Me.NumUp03.TabIndex = 15
        Me.NumUp03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp03.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp02
        '
        Me.NumUp02.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp02.Location = New System.Drawing.Point(253, 262)
        Me.NumUp02.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp02.Name = "NumUp02"
        Me.NumUp02.Size = New System.Drawing.Size(64, 20)
        Me.NumUp02.TabIndex = 14
        Me.NumUp02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp02.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumUp01
        '
        Me.NumUp01.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumUp01.Location = New System.Drawing.Point(183, 262)
        Me.NumUp01.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumUp01.Name = "NumUp01"
        Me.NumUp01.Size = New System.Drawing.Size(64, 20)
        Me.NumUp01.TabIndex = 13
        Me.NumUp01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumUp01.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Cbx_Verbinder_Verbindertyp
        '
        Me.Cbx_Verbinder_Verbindertyp.FormattingEnabled = True
        Me.Cbx_Verbinder_Verbindertyp.Items.AddRange(New Object() {"SOLLAVO-VB-48-7.5x100", "SOLLAVO-VB-48-7.5x165"})
        Me.Cbx_Verbinder_Verbindertyp.Location = New System.Drawing.Point(146, 7)
        Me.Cbx_Verbinder_Verbindertyp.Name = "Cbx_Verbinder_Verbindertyp"
        Me.Cbx_Verbinder_Verbindertyp.Size = New System.Drawing.Size(187, 21)
        Me.Cbx_Verbinder_Verbindertyp.TabIndex = 12
        '
        'Lbl_Verbinder_Verbindertyp
        '
        Me.Lbl_Verbinder_Verbindertyp.AutoSize = True
        Me.Lbl_Verbinder_Verbindertyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Verbinder_Verbindertyp.Location = New System.Drawing.Point(10, 7)
        Me.Lbl_Verbinder_Verbindertyp.Name = "Lbl_Verbinder_Verbindertyp"
        Me.Lbl_Verbinder_Verbindertyp.Size = New System.Drawing.Size(106, 18)
        Me.Lbl_Verbinder_Verbindertyp.TabIndex = 11
        Me.Lbl_Verbinder_Verbindertyp.Text = "Verbindertyp:"
        '
        'Lbl_Verbinder_aktuelleAnzahl
        '
        Me.Lbl_Verbinder_aktuelleAnzahl.AutoSize = True
        Me.Lbl_Verbinder_aktuelleAnzahl.BackColor = System.Drawing.Color.Bisque
        Me.Lbl_Verbinder_aktuelleAnzahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Verbinder_aktuelleAnzahl.Location = New System.Drawing.Point(350, 122)
        Me.Lbl_Verbinder_aktuelleAnzahl.MinimumSize = New System.Drawing.Size(155, 32)
        Me.Lbl_Verbinder_aktuelleAnzahl.Name = "Lbl_Verbinder_aktuelleAnzahl"
        Me.Lbl_Verbinder_aktuelleAnzahl.Size = New System.Drawing.Size(155, 32)
        Me.Lbl_Verbinder_aktuelleAnzahl.TabIndex = 6
        Me.Lbl_Verbinder_aktuelleAnzahl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Verbinder_BeschriftungaktuelleAnzahl
        '
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.AutoSize = True
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Location = New System.Drawing.Point(362, 104)
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Name = "Lbl_Verbinder_BeschriftungaktuelleAnzahl"
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Size = New System.Drawing.Size(123, 13)
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.TabIndex = 5
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Text = "aktuelle Verbinderanzahl"
        '
        'Btn_Verbinder_Symmetrie
        '
        Me.Btn_Verbinder_Symmetrie.Location = New System.Drawing.Point(324, 157)
        Me.Btn_Verbinder_Symmetrie.Name = "Btn_Verbinder_Symmetrie"
        Me.Btn_Verbinder_Symmetrie.Size = New System.Drawing.Size(210, 32)
        Me.Btn_Verbinder_Symmetrie.TabIndex = 4
        Me.Btn_Verbinder_Symmetrie.Text = "symmetrische Anordnung"
        Me.Btn_Verbinder_Symmetrie.UseVisualStyleBackColor = True
        '
        'Gbx_Verbinder_Auflager
        '
        Me.Gbx_Verbinder_Auflager.Controls.Add(Me.CheckBox_Verbinder_AuflagerRechts90)
        Me.Gbx_Verbinder_Auflager.Controls.Add(Me.CheckBox_Verbinder_AuflagerLinks90)
        Me.Gbx_Verbinder_Auflager.Location = New System.Drawing.Point(306, 34)
        Me.Gbx_Verbinder_Auflager.Name = "Gbx_Verbinder_Auflager"
        Me.Gbx_Verbinder_Auflager.Size = New System.Drawing.Size(240, 63)
        Me.Gbx_Verbinder_Auflager.TabIndex = 2
        Me.Gbx_Verbinder_Auflager.TabStop = False
        Me.Gbx_Verbinder_Auflager.Text = "Auflagerausbildung"
        '
        'CheckBox_Verbinder_AuflagerRechts90
        '
        Me.CheckBox_Verbinder_AuflagerRechts90.AutoSize = True
        Me.CheckBox_Verbinder_AuflagerRechts90.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox_Verbinder_AuflagerRechts90.Name = "CheckBox_Verbinder_AuflagerRechts90"
        Me.CheckBox_Verbinder_AuflagerRechts90.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox_Verbinder_AuflagerRechts90.TabIndex = 1
        Me.CheckBox_Verbinder_AuflagerRechts90.Text = "Auflager rechts mit 90° Schraubung"
        Me.CheckBox_Verbinder_AuflagerRechts90.UseVisualStyleBackColor = True
        '
        'CheckBox_Verbinder_AuflagerLinks90
        '
        Me.CheckBox_Verbinder_AuflagerLinks90.AutoSize = True
        Me.CheckBox_Verbinder_AuflagerLinks90.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox_Verbinder_AuflagerLinks90.Name = "CheckBox_Verbinder_AuflagerLinks90"
        Me.CheckBox_Verbinder_AuflagerLinks90.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox_Verbinder_AuflagerLinks90.TabIndex = 0
        Me.CheckBox_Verbinder_AuflagerLinks90.Text = "Auflager links mit 90° Schraubung"
        Me.CheckBox_Verbinder_AuflagerLinks90.UseVisualStyleBackColor = True
        '
        'PictureBox_Verbinder_Queschnitt
        '
        Me.PictureBox_Verbinder_Queschnitt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Verbinder_Queschnitt.BackColor = System.Drawing.Color.White
        Me.PictureBox_Verbinder_Queschnitt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox_Verbinder_Queschnitt.Location = New System.Drawing.Point(558, 3)
        Me.PictureBox_Verbinder_Queschnitt.Name = "PictureBox_Verbinder_Queschnitt"
        Me.PictureBox_Verbinder_Queschnitt.Size = New System.Drawing.Size(344, Rechenpunkte)
        Me.PictureBox_Verbinder_Queschnitt.TabIndex = 1
        Me.PictureBox_Verbinder_Queschnitt.TabStop = False
        '
        'Gbx_Verbinderandordung_Querrichtung
        '
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Lbl_Verbinderanordnung_Optimierungsbereiche)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.RadioButton_Verbinder_Brandschutzverteilung)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Cbx_Verbinderanordnung_OptiBereiche)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.RadioButton_Verbinder_Gleichverteilung)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Cbx_Verbinder_Reihenanzahl)
        Me.Gbx_Verbinderandordung_Querrichtung.Controls.Add(Me.Lbl_Verbinder_Reihenanzahl)
        Me.Gbx_Verbinderandordung_Querrichtung.Location = New System.Drawing.Point(8, 34)
        Me.Gbx_Verbinderandordung_Querrichtung.Name = "Gbx_Verbinderandordung_Querrichtung"
        Me.Gbx_Verbinderandordung_Querrichtung.Size = New System.Drawing.Size(291, 166)
        Me.Gbx_Verbinderandordung_Querrichtung.TabIndex = 0
        Me.Gbx_Verbinderandordung_Querrichtung.TabStop = False
        Me.Gbx_Verbinderandordung_Querrichtung.Text = "Verbinderanordnung in Querrichtung"
        '
        'Lbl_Verbinderanordnung_Optimierungsbereiche
        '
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.AutoSize = True
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Location = New System.Drawing.Point(7, 59)
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Name = "Lbl_Verbinderanordnung_Optimierungsbereiche"
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Size = New System.Drawing.Size(109, 13)
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.TabIndex = 43
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Text = "Optimierungsbereiche"
        '
        'RadioButton_Verbinder_Brandschutzverteilung
        '
        Me.RadioButton_Verbinder_Brandschutzverteilung.Location = New System.Drawing.Point(9, 109)
        Me.RadioButton_Verbinder_Brandschutzverteilung.Name = "RadioButton_Verbinder_Brandschutzverteilung"
        Me.RadioButton_Verbinder_Brandschutzverteilung.Size = New System.Drawing.Size(237, 40)
        Me.RadioButton_Verbinder_Brandschutzverteilung.TabIndex = 3
        Me.RadioButton_Verbinder_Brandschutzverteilung.Text = "brandschutzoptimiert in Trägermitte anordnen"
        Me.RadioButton_Verbinder_Brandschutzverteilung.UseVisualStyleBackColor = True
        '
        'Cbx_Verbinderanordnung_OptiBereiche
        '
        Me.Cbx_Verbinderanordnung_OptiBereiche.FormattingEnabled = True
        Me.Cbx_Verbinderanordnung_OptiBereiche.Items.AddRange(New Object() {"1", "2", "4", "5", "10"})
        Me.Cbx_Verbinderanordnung_OptiBereiche.Location = New System.Drawing.Point(215, 56)
        Me.Cbx_Verbinderanordnung_OptiBereiche.Name = "Cbx_Verbinderanordnung_OptiBereiche"
        Me.Cbx_Verbinderanordnung_OptiBereiche.Size = New System.Drawing.Size(63, 21)
        Me.Cbx_Verbinderanordnung_OptiBereiche.TabIndex = 42
        '
        'RadioButton_Verbinder_Gleichverteilung
        '
        Me.RadioButton_Verbinder_Gleichverteilung.AutoSize = True
        Me.RadioButton_Verbinder_Gleichverteilung.Checked = True
        Me.RadioButton_Verbinder_Gleichverteilung.Location = New System.Drawing.Point(9, 92)
        Me.RadioButton_Verbinder_Gleichverteilung.Name = "RadioButton_Verbinder_Gleichverteilung"
        Me.RadioButton_Verbinder_Gleichverteilung.Size = New System.Drawing.Size(199, 17)
        Me.RadioButton_Verbinder_Gleichverteilung.TabIndex = 2
        Me.RadioButton_Verbinder_Gleichverteilung.TabStop = True
        Me.RadioButton_Verbinder_Gleichverteilung.Text = "in Querrichtung gleichmäßig verteilen"
        Me.RadioButton_Verbinder_Gleichverteilung.UseVisualStyleBackColor = True
        '
        'Cbx_Verbinder_Reihenanzahl
        '
        Me.Cbx_Verbinder_Reihenanzahl.FormattingEnabled = True
        Me.Cbx_Verbinder_Reihenanzahl.Location = New System.Drawing.Point(215, 20)
        Me.Cbx_Verbinder_Reihenanzahl.Name = "Cbx_Verbinder_Reihenanzahl"
        Me.Cbx_Verbinder_Reihenanzahl.Size = New System.Drawing.Size(63, 21)
        Me.Cbx_Verbinder_Reihenanzahl.TabIndex = 1
        '
        'Lbl_Verbinder_Reihenanzahl
        '
        Me.Lbl_Verbinder_Reihenanzahl.AutoSize = True
        Me.Lbl_Verbinder_Reihenanzahl.Location = New System.Drawing.Point(6, 23)
        Me.Lbl_Verbinder_Reihenanzahl.Name = "Lbl_Verbinder_Reihenanzahl"
        Me.Lbl_Verbinder_Reihenanzahl.Size = New System.Drawing.Size(134, 13)
        Me.Lbl_Verbinder_Reihenanzahl.TabIndex = 0
        Me.Lbl_Verbinder_Reihenanzahl.Text = "Anzahl der Verbinderreihen"
        '
        'EtaPanel_Verbinder_Schraubenumriss
        '
        Me.EtaPanel_Verbinder_Schraubenumriss.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Verbinder_Schraubenumriss.Caption = Nothing
        Me.EtaPanel_Verbinder_Schraubenumriss.Location = New System.Drawing.Point(405, 219)
        Me.EtaPanel_Verbinder_Schraubenumriss.Name = "EtaPanel_Verbinder_Schraubenumriss"
        Me.EtaPanel_Verbinder_Schraubenumriss.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Verbinder_Schraubenumriss.TabIndex = 38
        Me.EtaPanel_Verbinder_Schraubenumriss.Value = 0.0R
        '
        'EtaPanel_Verbinder_SchubSpannung
        '
        Me.EtaPanel_Verbinder_SchubSpannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Verbinder_SchubSpannung.Caption = Nothing
        Me.EtaPanel_Verbinder_SchubSpannung.Location = New System.Drawing.Point(209, 219)
        Me.EtaPanel_Verbinder_SchubSpannung.Name = "EtaPanel_Verbinder_SchubSpannung"
        Me.EtaPanel_Verbinder_SchubSpannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Verbinder_SchubSpannung.TabIndex = 36
        Me.EtaPanel_Verbinder_SchubSpannung.Value = 0.0R
        '
        'EtaPanel_Verbinder_RandSpannung
        '
        Me.EtaPanel_Verbinder_RandSpannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_Verbinder_RandSpannung.Caption = Nothing
        Me.EtaPanel_Verbinder_RandSpannung.Location = New System.Drawing.Point(12, 219)
        Me.EtaPanel_Verbinder_RandSpannung.Name = "EtaPanel_Verbinder_RandSpannung"
        Me.EtaPanel_Verbinder_RandSpannung.Size = New System.Drawing.Size(156, 24)
        Me.EtaPanel_Verbinder_RandSpannung.TabIndex = 34
        Me.EtaPanel_Verbinder_RandSpannung.Value = 0.0R
        '
        'TabPage_Brandschutz
        '
        Me.TabPage_Brandschutz.Controls.Add(Me.EtaPanel_BS_Schubspannung)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_AusnutzungSchub)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_AusnutzungRandspannung)
        Me.TabPage_Brandschutz.Controls.Add(Me.GroupBox_BS_Kennwerte)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Pic_Restquerschnitt)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Pic_Schubdeckung)
        Me.TabPage_Brandschutz.Controls.Add(Me.PictureBox_BS_Schubdeckung)
        Me.TabPage_Brandschutz.Controls.Add(Me.PictureBox_BS_ideellerRestquerschnitt)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_geforderte_BS_Dauer)
        Me.TabPage_Brandschutz.Controls.Add(Me.Btn_BS_Nachweis_fuehren)
        Me.TabPage_Brandschutz.Controls.Add(Me.Label42)
        Me.TabPage_Brandschutz.Controls.Add(Me.Cbx_BS_Dauer)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Brandschutznorm)
        Me.TabPage_Brandschutz.Controls.Add(Me.Lbl_BS_Nachweis_des_Brandschutzes)
        Me.TabPage_Brandschutz.Controls.Add(Me.EtaPanel_BS_Randspannung)
        Me.TabPage_Brandschutz.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Brandschutz.Name = "TabPage_Brandschutz"
        Me.TabPage_Brandschutz.Size = New System.Drawing.Size(905, 630)
        Me.TabPage_Brandschutz.TabIndex = 7
        Me.TabPage_Brandschutz.Text = "Brandschutz"
        Me.TabPage_Brandschutz.UseVisualStyleBackColor = True
        '
        'EtaPanel_BS_Schubspannung
        '
        Me.EtaPanel_BS_Schubspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_BS_Schubspannung.Caption = Nothing
        Me.EtaPanel_BS_Schubspannung.Location = New System.Drawing.Point(15, 461)
        Me.EtaPanel_BS_Schubspannung.Name = "EtaPanel_BS_Schubspannung"
        Me.EtaPanel_BS_Schubspannung.Size = New System.Drawing.Size(199, 24)
        Me.EtaPanel_BS_Schubspannung.TabIndex = 14
        Me.EtaPanel_BS_Schubspannung.Value = 0.0R
        '
        'Lbl_BS_AusnutzungSchub
        '
        Me.Lbl_BS_AusnutzungSchub.AutoSize = True
        Me.Lbl_BS_AusnutzungSchub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_AusnutzungSchub.Location = New System.Drawing.Point(13, 445)
        Me.Lbl_BS_AusnutzungSchub.Name = "Lbl_BS_AusnutzungSchub"
        Me.Lbl_BS_AusnutzungSchub.Size = New System.Drawing.Size(162, 13)
        Me.Lbl_BS_AusnutzungSchub.TabIndex = 13
        Me.Lbl_BS_AusnutzungSchub.Text = "Ausnutzung Randspannung"
        '
        'Lbl_BS_AusnutzungRandspannung
        '
        Me.Lbl_BS_AusnutzungRandspannung.AutoSize = True
        Me.Lbl_BS_AusnutzungRandspannung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_AusnutzungRandspannung.Location = New System.Drawing.Point(13, 383)
        Me.Lbl_BS_AusnutzungRandspannung.Name = "Lbl_BS_AusnutzungRandspannung"
        Me.Lbl_BS_AusnutzungRandspannung.Size = New System.Drawing.Size(162, 13)
        Me.Lbl_BS_AusnutzungRandspannung.TabIndex = 11
        Me.Lbl_BS_AusnutzungRandspannung.Text = "Ausnutzung Randspannung"
        '
        'GroupBox_BS_Kennwerte
        '
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label62)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label63)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label64)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label65)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label66)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label67)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label68)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label69)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_E_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fv_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_ft_90_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_ft_0_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fc_90_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fc_0_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_fm_d_fi)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS_Abbrandrate)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label53)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label52)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label51)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label50)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label49)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label48)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Label47)
        Me.GroupBox_BS_Kennwerte.Controls.Add(Me.Lbl_BS__String_Abbrandtrate)
        Me.GroupBox_BS_Kennwerte.Location = New System.Drawing.Point(8, 62)
        Me.GroupBox_BS_Kennwerte.Name = "GroupBox_BS_Kennwerte"
        Me.GroupBox_BS_Kennwerte.Size = New System.Drawing.Size(262, 307)
        Me.GroupBox_BS_Kennwerte.TabIndex = 10
        Me.GroupBox_BS_Kennwerte.TabStop = False
        Me.GroupBox_BS_Kennwerte.Text = "Baustoffkennwerte unter Brandeinwirkung"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(177, 220)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(39, 13)
        Me.Label62.TabIndex = 23
        Me.Label62.Text = "N/mm²"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(177, 192)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(39, 13)
        Me.Label63.TabIndex = 22
        Me.Label63.Text = "N/mm²"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(177, 164)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(39, 13)
        Me.Label64.TabIndex = 21
        Me.Label64.Text = "N/mm²"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(177, 135)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(39, 13)
        Me.Label65.TabIndex = 20
        Me.Label65.Text = "N/mm²"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(177, 109)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(39, 13)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "N/mm²"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(177, 83)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(39, 13)
        Me.Label67.TabIndex = 18
        Me.Label67.Text = "N/mm²"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(177, 58)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(39, 13)
        Me.Label68.TabIndex = 17
        Me.Label68.Text = "N/mm²"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(177, 33)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(44, 13)
        Me.Label69.TabIndex = 16
        Me.Label69.Text = "mm/min"
        '
        'Lbl_BS_E_d_fi
        '
        Me.Lbl_BS_E_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_E_d_fi.Location = New System.Drawing.Point(82, 220)
        Me.Lbl_BS_E_d_fi.Name = "Lbl_BS_E_d_fi"
        Me.Lbl_BS_E_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_E_d_fi.TabIndex = 15
        Me.Lbl_BS_E_d_fi.Text = "0.00"
        Me.Lbl_BS_E_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fv_d_fi
        '
        Me.Lbl_BS_fv_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fv_d_fi.Location = New System.Drawing.Point(82, 192)
        Me.Lbl_BS_fv_d_fi.Name = "Lbl_BS_fv_d_fi"
        Me.Lbl_BS_fv_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fv_d_fi.TabIndex = 14
        Me.Lbl_BS_fv_d_fi.Text = "0.00"
        Me.Lbl_BS_fv_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_ft_90_d_fi
        '
        Me.Lbl_BS_ft_90_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_ft_90_d_fi.Location = New System.Drawing.Point(82, 164)
        Me.Lbl_BS_ft_90_d_fi.Name = "Lbl_BS_ft_90_d_fi"
        Me.Lbl_BS_ft_90_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_ft_90_d_fi.TabIndex = 13
        Me.Lbl_BS_ft_90_d_fi.Text = "0.00"
        Me.Lbl_BS_ft_90_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_ft_0_d_fi
        '
        Me.Lbl_BS_ft_0_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_ft_0_d_fi.Location = New System.Drawing.Point(82, 135)
        Me.Lbl_BS_ft_0_d_fi.Name = "Lbl_BS_ft_0_d_fi"
        Me.Lbl_BS_ft_0_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_ft_0_d_fi.TabIndex = 12
        Me.Lbl_BS_ft_0_d_fi.Text = "0.00"
        Me.Lbl_BS_ft_0_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fc_90_d_fi
        '
        Me.Lbl_BS_fc_90_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fc_90_d_fi.Location = New System.Drawing.Point(82, 109)
        Me.Lbl_BS_fc_90_d_fi.Name = "Lbl_BS_fc_90_d_fi"
        Me.Lbl_BS_fc_90_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fc_90_d_fi.TabIndex = 11
        Me.Lbl_BS_fc_90_d_fi.Text = "0.00"
        Me.Lbl_BS_fc_90_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fc_0_d_fi
        '
        Me.Lbl_BS_fc_0_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fc_0_d_fi.Location = New System.Drawing.Point(82, 83)
        Me.Lbl_BS_fc_0_d_fi.Name = "Lbl_BS_fc_0_d_fi"
        Me.Lbl_BS_fc_0_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fc_0_d_fi.TabIndex = 10
        Me.Lbl_BS_fc_0_d_fi.Text = "0.00"
        Me.Lbl_BS_fc_0_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_fm_d_fi
        '
        Me.Lbl_BS_fm_d_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_fm_d_fi.Location = New System.Drawing.Point(82, 58)
        Me.Lbl_BS_fm_d_fi.Name = "Lbl_BS_fm_d_fi"
        Me.Lbl_BS_fm_d_fi.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_fm_d_fi.TabIndex = 9
        Me.Lbl_BS_fm_d_fi.Text = "0.00"
        Me.Lbl_BS_fm_d_fi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_BS_Abbrandrate
        '
        Me.Lbl_BS_Abbrandrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Abbrandrate.Location = New System.Drawing.Point(82, 33)
        Me.Lbl_BS_Abbrandrate.Name = "Lbl_BS_Abbrandrate"
        Me.Lbl_BS_Abbrandrate.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BS_Abbrandrate.TabIndex = 8
        Me.Lbl_BS_Abbrandrate.Text = "0.00"
        Me.Lbl_BS_Abbrandrate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(9, 220)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(65, 13)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Ed,fi = "
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(9, 192)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 13)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "fv,d,fi = "
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(9, 164)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(65, 13)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "ft,90,d,fi = "
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(9, 135)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(65, 13)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "ft,0,d,fi = "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(9, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(65, 13)
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "fc,90,d,fi = "
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(9, 83)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "fc,0,d,fi = "
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(9, 58)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(65, 13)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "fm,d,fi = "
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_BS__String_Abbrandtrate
        '
        Me.Lbl_BS__String_Abbrandtrate.Location = New System.Drawing.Point(5, 27)
        Me.Lbl_BS__String_Abbrandtrate.Name = "Lbl_BS__String_Abbrandtrate"
        Me.Lbl_BS__String_Abbrandtrate.Size = New System.Drawing.Size(67, 25)
        Me.Lbl_BS__String_Abbrandtrate.TabIndex = 0
        Me.Lbl_BS__String_Abbrandtrate.Text = "Abbrandrate"
        Me.Lbl_BS__String_Abbrandtrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_BS_Pic_Restquerschnitt
        '
        Me.Lbl_BS_Pic_Restquerschnitt.AutoSize = True
        Me.Lbl_BS_Pic_Restquerschnitt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Pic_Restquerschnitt.Location = New System.Drawing.Point(289, 62)
        Me.Lbl_BS_Pic_Restquerschnitt.Name = "Lbl_BS_Pic_Restquerschnitt"
        Me.Lbl_BS_Pic_Restquerschnitt.Size = New System.Drawing.Size(142, 13)
        Me.Lbl_BS_Pic_Restquerschnitt.TabIndex = 9
        Me.Lbl_BS_Pic_Restquerschnitt.Text = "Ideeller Restquerschnitt"
        '
        'Lbl_BS_Pic_Schubdeckung
        '
        Me.Lbl_BS_Pic_Schubdeckung.AutoSize = True
        Me.Lbl_BS_Pic_Schubdeckung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Pic_Schubdeckung.Location = New System.Drawing.Point(281, 397)
        Me.Lbl_BS_Pic_Schubdeckung.Name = "Lbl_BS_Pic_Schubdeckung"
        Me.Lbl_BS_Pic_Schubdeckung.Size = New System.Drawing.Size(114, 13)
        Me.Lbl_BS_Pic_Schubdeckung.TabIndex = 8
        Me.Lbl_BS_Pic_Schubdeckung.Text = "Verbindernachweis"
        '
        'PictureBox_BS_Schubdeckung
        '
        Me.PictureBox_BS_Schubdeckung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_BS_Schubdeckung.Location = New System.Drawing.Point(284, 413)
        Me.PictureBox_BS_Schubdeckung.Name = "PictureBox_BS_Schubdeckung"
        Me.PictureBox_BS_Schubdeckung.Size = New System.Drawing.Size(613, 199)
        Me.PictureBox_BS_Schubdeckung.TabIndex = 7
        Me.PictureBox_BS_Schubdeckung.TabStop = False
        '
        'PictureBox_BS_ideellerRestquerschnitt
        '
        Me.PictureBox_BS_ideellerRestquerschnitt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_BS_ideellerRestquerschnitt.Location = New System.Drawing.Point(284, 78)
        Me.PictureBox_BS_ideellerRestquerschnitt.Name = "PictureBox_BS_ideellerRestquerschnitt"
        Me.PictureBox_BS_ideellerRestquerschnitt.Size = New System.Drawing.Size(613, 291)
        Me.PictureBox_BS_ideellerRestquerschnitt.TabIndex = 6
        Me.PictureBox_BS_ideellerRestquerschnitt.TabStop = False
        '
        'Lbl_BS_geforderte_BS_Dauer
        '
        Me.Lbl_BS_geforderte_BS_Dauer.AutoSize = True
        Me.Lbl_BS_geforderte_BS_Dauer.Location = New System.Drawing.Point(289, 33)
        Me.Lbl_BS_geforderte_BS_Dauer.Name = "Lbl_BS_geforderte_BS_Dauer"
        Me.Lbl_BS_geforderte_BS_Dauer.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_BS_geforderte_BS_Dauer.TabIndex = 5
        Me.Lbl_BS_geforderte_BS_Dauer.Text = "geforderte Brandschutzdauer"
        Me.Lbl_BS_geforderte_BS_Dauer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Btn_BS_Nachweis_fuehren
        '
        Me.Btn_BS_Nachweis_fuehren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_BS_Nachweis_fuehren.Location = New System.Drawing.Point(755, 23)
        Me.Btn_BS_Nachweis_fuehren.Name = "Btn_BS_Nachweis_fuehren"
        Me.Btn_BS_Nachweis_fuehren.Size = New System.Drawing.Size(147, 32)
        Me.Btn_BS_Nachweis_fuehren.TabIndex = 4
        Me.Btn_BS_Nachweis_fuehren.Text = "Nachweis führen!"
        Me.Btn_BS_Nachweis_fuehren.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(708, 33)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 13)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "min"
        '
        'Cbx_BS_Dauer
        '
        Me.Cbx_BS_Dauer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cbx_BS_Dauer.AutoCompleteCustomSource.AddRange(New String() {"30", "60"})
        Me.Cbx_BS_Dauer.FormattingEnabled = True
        Me.Cbx_BS_Dauer.Items.AddRange(New Object() {"30", "60", "90"})
        Me.Cbx_BS_Dauer.Location = New System.Drawing.Point(651, 30)
        Me.Cbx_BS_Dauer.Name = "Cbx_BS_Dauer"
        Me.Cbx_BS_Dauer.Size = New System.Drawing.Size(51, 21)
        Me.Cbx_BS_Dauer.TabIndex = 2
        Me.Cbx_BS_Dauer.Text = "30"
        '
        'Lbl_BS_Brandschutznorm
        '
        Me.Lbl_BS_Brandschutznorm.AutoSize = True
        Me.Lbl_BS_Brandschutznorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Brandschutznorm.Location = New System.Drawing.Point(12, 38)
        Me.Lbl_BS_Brandschutznorm.Name = "Lbl_BS_Brandschutznorm"
        Me.Lbl_BS_Brandschutznorm.Size = New System.Drawing.Size(129, 13)
        Me.Lbl_BS_Brandschutznorm.TabIndex = 1
        Me.Lbl_BS_Brandschutznorm.Text = "DIN 4102-22:2004-11"
        '
        'Lbl_BS_Nachweis_des_Brandschutzes
        '
        Me.Lbl_BS_Nachweis_des_Brandschutzes.AutoSize = True
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Location = New System.Drawing.Point(12, 16)
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Name = "Lbl_BS_Nachweis_des_Brandschutzes"
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Size = New System.Drawing.Size(205, 13)
        Me.Lbl_BS_Nachweis_des_Brandschutzes.TabIndex = 0
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Text = "Nachweis des Brandschutzes nach"
        '
        'EtaPanel_BS_Randspannung
        '
        Me.EtaPanel_BS_Randspannung.BackColor = System.Drawing.Color.DarkGray
        Me.EtaPanel_BS_Randspannung.Caption = Nothing
        Me.EtaPanel_BS_Randspannung.Location = New System.Drawing.Point(15, 399)
        Me.EtaPanel_BS_Randspannung.Name = "EtaPanel_BS_Randspannung"
        Me.EtaPanel_BS_Randspannung.Size = New System.Drawing.Size(199, 24)
        Me.EtaPanel_BS_Randspannung.TabIndex = 12
        Me.EtaPanel_BS_Randspannung.Value = 0.0R
        '
        'TabPage_Tragfaehigkeit
        '
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.TableLayoutPanel)
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.Btn_Tragfaehigkeit_InDruckliste)
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.GroupBox_Tragfaehigkeit_Auswahl_zeit)
        Me.TabPage_Tragfaehigkeit.Controls.Add(Me.GroupBox_Tragfaehigkeit_Auslastung)
        Me.TabPage_Tragfaehigkeit.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Tragfaehigkeit.Name = "TabPage_Tragfaehigkeit"
        Me.TabPage_Tragfaehigkeit.Size = New System.Drawing.Size(905, 630)
        Me.TabPage_Tragfaehigkeit.TabIndex = 3
        Me.TabPage_Tragfaehigkeit.Text = "Tragfähigkeit"
        Me.TabPage_Tragfaehigkeit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel.Controls.Add(Me.CurveNormBet, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.CurveNormHolz, 1, 0)
        Me.TableLayoutPanel.Controls.Add(Me.CurveMomentBet, 0, 1)
        Me.TableLayoutPanel.Controls.Add(Me.CurveMomentHolz, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.CurveBiegesteifigkeitBeton, 0, 2)
        Me.TableLayoutPanel.Controls.Add(Me.CurveQuerkraftHolz, 1, 2)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 3
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(905, 436)
        Me.TableLayoutPanel.TabIndex = 6
        '
        'CurveNormBet
        '
        Me.CurveNormBet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveNormBet.Caption = "Normalkraft Beton"
        Me.CurveNormBet.Curve = New Double() {0.0R}
        Me.CurveNormBet.CurveRange = 4000.0R
        Me.CurveNormBet.Deckungslinie = New Single() {0.0!}
        Me.CurveNormBet.DeckungslinieEnable = False
        Me.CurveNormBet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveNormBet.ExtrempunkteEnabe = True
        Me.CurveNormBet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveNormBet.Location = New System.Drawing.Point(3, 3)
        Me.CurveNormBet.Name = "CurveNormBet"
        Me.CurveNormBet.PolygonColor = System.Drawing.Color.Blue
        Me.CurveNormBet.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveNormBet.Size = New System.Drawing.Size(446, 139)
        Me.CurveNormBet.StartYFaktor = 0.5!
        Me.CurveNormBet.TabIndex = 4
        Me.CurveNormBet.TrackIndex = 0
        Me.CurveNormBet.Unit = " kN"
        Me.CurveNormBet.UnitFactor = 1000
        '
        'CurveNormHolz
        '
        Me.CurveNormHolz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveNormHolz.Caption = "Normalkraft Holz"
        Me.CurveNormHolz.Curve = New Double() {0.0R}
        Me.CurveNormHolz.CurveRange = 4000.0R
        Me.CurveNormHolz.Deckungslinie = New Single() {0.0!}
        Me.CurveNormHolz.DeckungslinieEnable = False
        Me.CurveNormHolz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveNormHolz.ExtrempunkteEnabe = True
        Me.CurveNormHolz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveNormHolz.Location = New System.Drawing.Point(455, 3)
        Me.CurveNormHolz.Name = "CurveNormHolz"
        Me.CurveNormHolz.PolygonColor = System.Drawing.Color.OrangeRed
        Me.CurveNormHolz.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveNormHolz.Size = New System.Drawing.Size(447, 139)
        Me.CurveNormHolz.StartYFaktor = 0.5!
        Me.CurveNormHolz.TabIndex = 5
        Me.CurveNormHolz.TrackIndex = 0
        Me.CurveNormHolz.Unit = " kN"
        Me.CurveNormHolz.UnitFactor = 1000
        '
        'CurveMomentBet
        '
        Me.CurveMomentBet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveMomentBet.Caption = "Momente Beton"
        Me.CurveMomentBet.Curve = New Double() {0.0R}
        Me.CurveMomentBet.CurveRange = 4000.0R
        Me.CurveMomentBet.Deckungslinie = New Single() {0.0!}
        Me.CurveMomentBet.DeckungslinieEnable = False
        Me.CurveMomentBet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveMomentBet.ExtrempunkteEnabe = True
        Me.CurveMomentBet.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveMomentBet.Location = New System.Drawing.Point(3, 148)
        Me.CurveMomentBet.Name = "CurveMomentBet"
        Me.CurveMomentBet.PolygonColor = System.Drawing.Color.Blue
        Me.CurveMomentBet.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveMomentBet.Size = New System.Drawing.Size(446, 139)
        Me.CurveMomentBet.StartYFaktor = 0.5!
        Me.CurveMomentBet.TabIndex = 6
        Me.CurveMomentBet.TrackIndex = 0
        Me.CurveMomentBet.Unit = " kNm"
        Me.CurveMomentBet.UnitFactor = 1000000
        '
        'CurveMomentHolz
        '
        Me.CurveMomentHolz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveMomentHolz.Caption = "Momente Holz"
        Me.CurveMomentHolz.Curve = New Double() {0.0R}
        Me.CurveMomentHolz.CurveRange = 4000.0R
        Me.CurveMomentHolz.Deckungslinie = New Single() {0.0!}
        Me.CurveMomentHolz.DeckungslinieEnable = False
        Me.CurveMomentHolz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveMomentHolz.ExtrempunkteEnabe = True
        Me.CurveMomentHolz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveMomentHolz.Location = New System.Drawing.Point(455, 148)
        Me.CurveMomentHolz.Name = "CurveMomentHolz"
        Me.CurveMomentHolz.PolygonColor = System.Drawing.Color.OrangeRed
        Me.CurveMomentHolz.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveMomentHolz.Size = New System.Drawing.Size(447, 139)
        Me.CurveMomentHolz.StartYFaktor = 0.5!
        Me.CurveMomentHolz.TabIndex = 7
        Me.CurveMomentHolz.TrackIndex = 0
        Me.CurveMomentHolz.Unit = " kNm"
        Me.CurveMomentHolz.UnitFactor = 1000000
        '
        'CurveBiegesteifigkeitBeton
        '
        Me.CurveBiegesteifigkeitBeton.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveBiegesteifigkeitBeton.Caption = "eff B Beton"
        Me.CurveBiegesteifigkeitBeton.Curve = New Double() {0.0R}
        Me.CurveBiegesteifigkeitBeton.CurveRange = 4000.0R
        Me.CurveBiegesteifigkeitBeton.Deckungslinie = New Single() {0.0!}
        Me.CurveBiegesteifigkeitBeton.DeckungslinieEnable = False
        Me.CurveBiegesteifigkeitBeton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveBiegesteifigkeitBeton.ExtrempunkteEnabe = True
        Me.CurveBiegesteifigkeitBeton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveBiegesteifigkeitBeton.Location = New System.Drawing.Point(3, 293)
        Me.CurveBiegesteifigkeitBeton.Name = "CurveBiegesteifigkeitBeton"
        Me.CurveBiegesteifigkeitBeton.PolygonColor = System.Drawing.Color.Red
        Me.CurveBiegesteifigkeitBeton.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveBiegesteifigkeitBeton.Size = New System.Drawing.Size(446, 140)
        Me.CurveBiegesteifigkeitBeton.StartYFaktor = 0.15!
        Me.CurveBiegesteifigkeitBeton.TabIndex = 8
        Me.CurveBiegesteifigkeitBeton.TrackIndex = 0
        Me.CurveBiegesteifigkeitBeton.Unit = " kNm²"
        Me.CurveBiegesteifigkeitBeton.UnitFactor = 1000000000
        '
        'CurveQuerkraftHolz
        '
        Me.CurveQuerkraftHolz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurveQuerkraftHolz.Caption = "Querkraft Holz"
        Me.CurveQuerkraftHolz.Curve = New Double() {0.0R}
        Me.CurveQuerkraftHolz.CurveRange = 4000.0R
        Me.CurveQuerkraftHolz.Deckungslinie = New Single() {0.0!}
        Me.CurveQuerkraftHolz.DeckungslinieEnable = False
        Me.CurveQuerkraftHolz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurveQuerkraftHolz.ExtrempunkteEnabe = True
        Me.CurveQuerkraftHolz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurveQuerkraftHolz.Location = New System.Drawing.Point(455, 293)
        Me.CurveQuerkraftHolz.Name = "CurveQuerkraftHolz"
        Me.CurveQuerkraftHolz.PolygonColor = System.Drawing.Color.Maroon
        Me.CurveQuerkraftHolz.PolygonColorDeckung = System.Drawing.Color.Blue
        Me.CurveQuerkraftHolz.Size = New System.Drawing.Size(447, 140)
        Me.CurveQuerkraftHolz.StartYFaktor = 0.5!
        Me.CurveQuerkraftHolz.TabIndex = 9
        Me.CurveQuerkraftHolz.TrackIndex = 0
        Me.CurveQuerkraftHolz.Unit = " kN"
        Me.CurveQuerkraftHolz.UnitFactor = 1000
        '
        'Btn_Tragfaehigkeit_InDruckliste
        '
        Me.Btn_Tragfaehigkeit_InDruckliste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_Tragfaehigkeit_InDruckliste.Location = New System.Drawing.Point(289, 576)
        Me.Btn_Tragfaehigkeit_InDruckliste.Name = "Btn_Tragfaehigkeit_InDruckliste"
        Me.Btn_Tragfaehigkeit_InDruckliste.Size = New System.Drawing.Size(329, 32)
        Me.Btn_Tragfaehigkeit_InDruckliste.TabIndex = 4
        Me.Btn_Tragfaehigkeit_InDruckliste.Text = "aktuellen Zustand in Druckliste"
        Me.Btn_Tragfaehigkeit_InDruckliste.UseVisualStyleBackColor = True
        '
        'GroupBox_Tragfaehigkeit_Auswahl_zeit
        '
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_MaxLfk_Querkraft)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_Tragfaehigkeit_maxLFK_Querkraft)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_MaxLfk_Biegemoment)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_Tragfaehigkeit_maxLFK_Moment)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.RadioButton_Tragfaehigkeit_too)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.RadioButton_Tragfaehigkeit_t0)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Controls.Add(Me.Lbl_Tragfaehigkeit_AuswahlLFK)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Location = New System.Drawing.Point(8, 439)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Name = "GroupBox_Tragfaehigkeit_Auswahl_zeit"
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Size = New System.Drawing.Size(559, 131)
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.TabIndex = 1
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.TabStop = False
        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Text = "Lastfall"
        '
        'Lbl_MaxLfk_Querkraft
        '
        Me.Lbl_MaxLfk_Querkraft.AutoSize = True
        Me.Lbl_MaxLfk_Querkraft.Location = New System.Drawing.Point(307, 42)
        Me.Lbl_MaxLfk_Querkraft.Name = "Lbl_MaxLfk_Querkraft"
        Me.Lbl_MaxLfk_Querkraft.Size = New System.Drawing.Size(159, 13)
    End Sub
End Class
