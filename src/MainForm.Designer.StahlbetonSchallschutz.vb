Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        '
        'Label78
        '
        Label78.TabIndex = 8
        Label78.Text = "cm²/m"
        '
        'Lbl_StbBeton_VorhLaengsbewehrung
        '
        Lbl_StbBeton_VorhLaengsbewehrung.AutoSize = True
        Lbl_StbBeton_VorhLaengsbewehrung.Location = New System.Drawing.Point(7, 103)
        Lbl_StbBeton_VorhLaengsbewehrung.Name = "Lbl_StbBeton_VorhLaengsbewehrung"
        Lbl_StbBeton_VorhLaengsbewehrung.Size = New System.Drawing.Size(149, 13)
        Lbl_StbBeton_VorhLaengsbewehrung.TabIndex = 7
        Lbl_StbBeton_VorhLaengsbewehrung.Text = "vorhandene Längsbewehrung"
        '
        'Lbl_StbBeton_StababstandTragrichtung
        '
        Lbl_StbBeton_StababstandTragrichtung.AutoSize = True
        Lbl_StbBeton_StababstandTragrichtung.Location = New System.Drawing.Point(7, 77)
        Lbl_StbBeton_StababstandTragrichtung.Name = "Lbl_StbBeton_StababstandTragrichtung"
        Lbl_StbBeton_StababstandTragrichtung.Size = New System.Drawing.Size(130, 13)
        Lbl_StbBeton_StababstandTragrichtung.TabIndex = 6
        Lbl_StbBeton_StababstandTragrichtung.Text = "Stababstand Tragrichtung"
        '
        'Tbx_Stb_vorhLaengsbewehrung
        '
        Tbx_Stb_vorhLaengsbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Tbx_Stb_vorhLaengsbewehrung.Location = New System.Drawing.Point(205, 100)
        Tbx_Stb_vorhLaengsbewehrung.Name = "Tbx_Stb_vorhLaengsbewehrung"
        Tbx_Stb_vorhLaengsbewehrung.Size = New System.Drawing.Size(64, 20)
        Tbx_Stb_vorhLaengsbewehrung.TabIndex = 5
        Tbx_Stb_vorhLaengsbewehrung.Text = "0"
        Tbx_Stb_vorhLaengsbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_StababstandLaengs
        '
        Tbx_Stb_StababstandLaengs.BackColor = System.Drawing.SystemColors.Window
        Tbx_Stb_StababstandLaengs.Location = New System.Drawing.Point(205, 74)
        Tbx_Stb_StababstandLaengs.Name = "Tbx_Stb_StababstandLaengs"
        Tbx_Stb_StababstandLaengs.Size = New System.Drawing.Size(64, 20)
        Tbx_Stb_StababstandLaengs.TabIndex = 4
        Tbx_Stb_StababstandLaengs.Text = "15"
        Tbx_Stb_StababstandLaengs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_Stb_DurchmesserLaengsbewehrung
        '
        Tbx_Stb_DurchmesserLaengsbewehrung.BackColor = System.Drawing.SystemColors.MenuBar
        Tbx_Stb_DurchmesserLaengsbewehrung.Location = New System.Drawing.Point(205, 48)
        Tbx_Stb_DurchmesserLaengsbewehrung.Name = "Tbx_Stb_DurchmesserLaengsbewehrung"
        Tbx_Stb_DurchmesserLaengsbewehrung.Size = New System.Drawing.Size(64, 20)
        Tbx_Stb_DurchmesserLaengsbewehrung.TabIndex = 3
        Tbx_Stb_DurchmesserLaengsbewehrung.Text = "0"
        Tbx_Stb_DurchmesserLaengsbewehrung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tbx_ErfAs
        '
        Tbx_ErfAs.BackColor = System.Drawing.SystemColors.MenuBar
        Tbx_ErfAs.Location = New System.Drawing.Point(205, 22)
        Tbx_ErfAs.Name = "Tbx_ErfAs"
        Tbx_ErfAs.Size = New System.Drawing.Size(64, 20)
        Tbx_ErfAs.TabIndex = 2
        Tbx_ErfAs.Text = "0"
        Tbx_ErfAs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_StbBeton_StabdurchmesserTragrichtung
        '
        Lbl_StbBeton_StabdurchmesserTragrichtung.AutoSize = True
        Lbl_StbBeton_StabdurchmesserTragrichtung.Location = New System.Drawing.Point(7, 51)
        Lbl_StbBeton_StabdurchmesserTragrichtung.Name = "Lbl_StbBeton_StabdurchmesserTragrichtung"
        Lbl_StbBeton_StabdurchmesserTragrichtung.Size = New System.Drawing.Size(152, 13)
        Lbl_StbBeton_StabdurchmesserTragrichtung.TabIndex = 1
        Lbl_StbBeton_StabdurchmesserTragrichtung.Text = "Stabdurchmesser Tragrichtung"
        '
        'Lbl_StbBeton_ErfLaengsbewehrung
        '
        Lbl_StbBeton_ErfLaengsbewehrung.AutoSize = True
        Lbl_StbBeton_ErfLaengsbewehrung.Location = New System.Drawing.Point(7, 25)
        Lbl_StbBeton_ErfLaengsbewehrung.Name = "Lbl_StbBeton_ErfLaengsbewehrung"
        Lbl_StbBeton_ErfLaengsbewehrung.Size = New System.Drawing.Size(150, 13)
        Lbl_StbBeton_ErfLaengsbewehrung.TabIndex = 0
        Lbl_StbBeton_ErfLaengsbewehrung.Text = "erforderliche Längsbewehrung"
        '
        'GroupBox_Stahlbetonnachweis_Eingangswerte
        '
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Warnung)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Tbx_Stb_MuehEds)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_MuehEds)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Zs1)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label77)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label76)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label75)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label74)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label73)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Cbx_Stb_StabdurchmesserLaengs)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Cbx_Stb_Betondeckung)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_StbBeton_Stabdurchmesser_Laengs)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label71)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_StbBeton_Stabstahl_Geometrie)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_StbBeton_Schnittgroessen)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label58)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Ned)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label57)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Med)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Ned)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Med)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Tbx_Stb_ZugfestigkeitStahl)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label60)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_DruckfestigkeitBeton)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Festigkeitsklasse)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Label55)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stahlbeton_MaszgLKStb)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Controls.Add(Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Location = New System.Drawing.Point(15, 290)
        GroupBox_Stahlbetonnachweis_Eingangswerte.Name = "GroupBox_Stahlbetonnachweis_Eingangswerte"
        GroupBox_Stahlbetonnachweis_Eingangswerte.Size = New System.Drawing.Size(863, 165)
        GroupBox_Stahlbetonnachweis_Eingangswerte.TabIndex = 3
        GroupBox_Stahlbetonnachweis_Eingangswerte.TabStop = False
        GroupBox_Stahlbetonnachweis_Eingangswerte.Text = "Maßgebende Kenngrößen"
        '
        'Lbl_Stb_Warnung
        '
        Lbl_Stb_Warnung.AutoSize = True
        Lbl_Stb_Warnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_Warnung.Location = New System.Drawing.Point(235, 143)
        Lbl_Stb_Warnung.Name = "Lbl_Stb_Warnung"
        Lbl_Stb_Warnung.Size = New System.Drawing.Size(0, 13)
        Lbl_Stb_Warnung.TabIndex = 30
        '
        'Tbx_Stb_MuehEds
        '
        Tbx_Stb_MuehEds.Location = New System.Drawing.Point(76, 136)
        Tbx_Stb_MuehEds.Name = "Tbx_Stb_MuehEds"
        Tbx_Stb_MuehEds.Size = New System.Drawing.Size(465, 20)
        Tbx_Stb_MuehEds.TabIndex = 29
        Tbx_Stb_MuehEds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Stb_Bezeichnung_MuehEds
        '
        Lbl_Stb_Bezeichnung_MuehEds.AutoSize = True
        Lbl_Stb_Bezeichnung_MuehEds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_Bezeichnung_MuehEds.Location = New System.Drawing.Point(9, 139)
        Lbl_Stb_Bezeichnung_MuehEds.Name = "Lbl_Stb_Bezeichnung_MuehEds"
        Lbl_Stb_Bezeichnung_MuehEds.Size = New System.Drawing.Size(50, 13)
        Lbl_Stb_Bezeichnung_MuehEds.TabIndex = 28
        Lbl_Stb_Bezeichnung_MuehEds.Text = "μ Eds ="
        '
        'Lbl_Stb_Zs1
        '
        Lbl_Stb_Zs1.AutoSize = True
        Lbl_Stb_Zs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_Zs1.Location = New System.Drawing.Point(643, 104)
        Lbl_Stb_Zs1.Name = "Lbl_Stb_Zs1"
        Lbl_Stb_Zs1.Size = New System.Drawing.Size(21, 13)
        Lbl_Stb_Zs1.TabIndex = 27
        Lbl_Stb_Zs1.Text = "30"
        '
        'Label77
        '
        Label77.AutoSize = True
        Label77.Location = New System.Drawing.Point(681, 104)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(23, 13)
        Label77.TabIndex = 26
        Label77.Text = "mm"
        '
        'Label76
        '
        Label76.AutoSize = True
        Label76.Location = New System.Drawing.Point(601, 104)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(17, 13)
        Label76.TabIndex = 25
        Label76.Text = "zs"
        '
        'Label75
        '
        Label75.AutoSize = True
        Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label75.Location = New System.Drawing.Point(576, 86)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(30, 42)
        Label75.TabIndex = 24
        Label75.Text = "}"
        '
        'Label74
        '
        Label74.AutoSize = True
        Label74.Location = New System.Drawing.Point(547, 116)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(23, 13)
        Label74.TabIndex = 23
        Label74.Text = "mm"
        '
        'Label73
        '
        Label73.AutoSize = True
        Label73.Location = New System.Drawing.Point(547, 89)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(23, 13)
        Label73.TabIndex = 22
        Label73.Text = "mm"
        '
        'Cbx_Stb_StabdurchmesserLaengs
        '
        Cbx_Stb_StabdurchmesserLaengs.FormattingEnabled = True
        Cbx_Stb_StabdurchmesserLaengs.Items.AddRange(New Object() {"6", "7", "8", "10", "12", "14", "16", "20"})
        Cbx_Stb_StabdurchmesserLaengs.Location = New System.Drawing.Point(483, 110)
        Cbx_Stb_StabdurchmesserLaengs.Name = "Cbx_Stb_StabdurchmesserLaengs"
        Cbx_Stb_StabdurchmesserLaengs.Size = New System.Drawing.Size(58, 21)
        Cbx_Stb_StabdurchmesserLaengs.TabIndex = 21
        Cbx_Stb_StabdurchmesserLaengs.Text = "6"
        '
        'Cbx_Stb_Betondeckung
        '
        Cbx_Stb_Betondeckung.FormattingEnabled = True
        Cbx_Stb_Betondeckung.Items.AddRange(New Object() {"20", "35", "40", "55"})
        Cbx_Stb_Betondeckung.Location = New System.Drawing.Point(483, 86)
        Cbx_Stb_Betondeckung.Name = "Cbx_Stb_Betondeckung"
        Cbx_Stb_Betondeckung.Size = New System.Drawing.Size(58, 21)
        Cbx_Stb_Betondeckung.TabIndex = 20
        Cbx_Stb_Betondeckung.Text = "20"
        '
        'Lbl_StbBeton_Stabdurchmesser_Laengs
        '
        Lbl_StbBeton_Stabdurchmesser_Laengs.AutoSize = True
        Lbl_StbBeton_Stabdurchmesser_Laengs.Location = New System.Drawing.Point(301, 116)
        Lbl_StbBeton_Stabdurchmesser_Laengs.Name = "Lbl_StbBeton_Stabdurchmesser_Laengs"
        Lbl_StbBeton_Stabdurchmesser_Laengs.Size = New System.Drawing.Size(159, 13)
        Lbl_StbBeton_Stabdurchmesser_Laengs.TabIndex = 19
        Lbl_StbBeton_Stabdurchmesser_Laengs.Text = "Stabdurchmesser Längsrichtung"
        '
        'Label71
        '
        Label71.AutoSize = True
        Label71.Location = New System.Drawing.Point(301, 89)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(36, 13)
        Label71.TabIndex = 18
        Label71.Text = "c nom"
        '
        'Lbl_StbBeton_Stabstahl_Geometrie
        '
        Lbl_StbBeton_Stabstahl_Geometrie.AutoSize = True
        Lbl_StbBeton_Stabstahl_Geometrie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_StbBeton_Stabstahl_Geometrie.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Lbl_StbBeton_Stabstahl_Geometrie.Location = New System.Drawing.Point(301, 68)
        Lbl_StbBeton_Stabstahl_Geometrie.Name = "Lbl_StbBeton_Stabstahl_Geometrie"
        Lbl_StbBeton_Stabstahl_Geometrie.Size = New System.Drawing.Size(102, 13)
        Lbl_StbBeton_Stabstahl_Geometrie.TabIndex = 17
        Lbl_StbBeton_Stabstahl_Geometrie.Text = "Stabstahl-Geometrie"
        '
        'Lbl_StbBeton_Schnittgroessen
        '
        Lbl_StbBeton_Schnittgroessen.AutoSize = True
        Lbl_StbBeton_Schnittgroessen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_StbBeton_Schnittgroessen.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Lbl_StbBeton_Schnittgroessen.Location = New System.Drawing.Point(9, 68)
        Lbl_StbBeton_Schnittgroessen.Name = "Lbl_StbBeton_Schnittgroessen"
        Lbl_StbBeton_Schnittgroessen.Size = New System.Drawing.Size(73, 13)
        Lbl_StbBeton_Schnittgroessen.TabIndex = 16
        Lbl_StbBeton_Schnittgroessen.Text = "Schnittgrößen"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Location = New System.Drawing.Point(150, 113)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(21, 13)
        Label58.TabIndex = 15
        Label58.Text = "kN"
        '
        'Lbl_Stb_Ned
        '
        Lbl_Stb_Ned.AutoSize = True
        Lbl_Stb_Ned.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_Ned.Location = New System.Drawing.Point(87, 113)
        Lbl_Stb_Ned.Name = "Lbl_Stb_Ned"
        Lbl_Stb_Ned.Size = New System.Drawing.Size(25, 13)
        Lbl_Stb_Ned.TabIndex = 14
        Lbl_Stb_Ned.Text = "2,4"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(150, 89)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(29, 13)
        Label57.TabIndex = 13
        Label57.Text = "kNm"
        '
        'Lbl_Stb_Med
        '
        Lbl_Stb_Med.AutoSize = True
        Lbl_Stb_Med.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_Med.Location = New System.Drawing.Point(87, 89)
        Lbl_Stb_Med.Name = "Lbl_Stb_Med"
        Lbl_Stb_Med.Size = New System.Drawing.Size(25, 13)
        Lbl_Stb_Med.TabIndex = 12
        Lbl_Stb_Med.Text = "2,4"
        '
        'Lbl_Stb_Bezeichnung_Ned
        '
        Lbl_Stb_Bezeichnung_Ned.AutoSize = True
        Lbl_Stb_Bezeichnung_Ned.Location = New System.Drawing.Point(9, 113)
        Lbl_Stb_Bezeichnung_Ned.Name = "Lbl_Stb_Bezeichnung_Ned"
        Lbl_Stb_Bezeichnung_Ned.Size = New System.Drawing.Size(34, 13)
        Lbl_Stb_Bezeichnung_Ned.TabIndex = 11
        Lbl_Stb_Bezeichnung_Ned.Text = "N Ed:"
        '
        'Lbl_Stb_Bezeichnung_Med
        '
        Lbl_Stb_Bezeichnung_Med.AutoSize = True
        Lbl_Stb_Bezeichnung_Med.Location = New System.Drawing.Point(9, 89)
        Lbl_Stb_Bezeichnung_Med.Name = "Lbl_Stb_Bezeichnung_Med"
        Lbl_Stb_Bezeichnung_Med.Size = New System.Drawing.Size(35, 13)
        Lbl_Stb_Bezeichnung_Med.TabIndex = 10
        Lbl_Stb_Bezeichnung_Med.Text = "M Ed:"
        '
        'Tbx_Stb_ZugfestigkeitStahl
        '
        Tbx_Stb_ZugfestigkeitStahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tbx_Stb_ZugfestigkeitStahl.Location = New System.Drawing.Point(713, 43)
        Tbx_Stb_ZugfestigkeitStahl.Name = "Tbx_Stb_ZugfestigkeitStahl"
        Tbx_Stb_ZugfestigkeitStahl.Size = New System.Drawing.Size(53, 20)
        Tbx_Stb_ZugfestigkeitStahl.TabIndex = 9
        Tbx_Stb_ZugfestigkeitStahl.Text = "500"
        Tbx_Stb_ZugfestigkeitStahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.Location = New System.Drawing.Point(774, 46)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(39, 13)
        Label60.TabIndex = 8
        Label60.Text = "N/mm²"
        '
        'Lbl_Stb_Bezeichnung_Stahlfestigkeit
        '
        Lbl_Stb_Bezeichnung_Stahlfestigkeit.AutoSize = True
        Lbl_Stb_Bezeichnung_Stahlfestigkeit.Location = New System.Drawing.Point(583, 46)
        Lbl_Stb_Bezeichnung_Stahlfestigkeit.Name = "Lbl_Stb_Bezeichnung_Stahlfestigkeit"
        Lbl_Stb_Bezeichnung_Stahlfestigkeit.Size = New System.Drawing.Size(102, 13)
        Lbl_Stb_Bezeichnung_Stahlfestigkeit.TabIndex = 7
        Lbl_Stb_Bezeichnung_Stahlfestigkeit.Text = "Beton-Stabstahl fy,k"
        '
        'Lbl_Stb_DruckfestigkeitBeton
        '
        Lbl_Stb_DruckfestigkeitBeton.AutoSize = True
        Lbl_Stb_DruckfestigkeitBeton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_DruckfestigkeitBeton.Location = New System.Drawing.Point(454, 46)
        Lbl_Stb_DruckfestigkeitBeton.Name = "Lbl_Stb_DruckfestigkeitBeton"
        Lbl_Stb_DruckfestigkeitBeton.Size = New System.Drawing.Size(21, 13)
        Lbl_Stb_DruckfestigkeitBeton.TabIndex = 6
        Lbl_Stb_DruckfestigkeitBeton.Text = "20"
        '
        'Lbl_Stb_Festigkeitsklasse
        '
        Lbl_Stb_Festigkeitsklasse.AutoSize = True
        Lbl_Stb_Festigkeitsklasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stb_Festigkeitsklasse.Location = New System.Drawing.Point(177, 46)
        Lbl_Stb_Festigkeitsklasse.Name = "Lbl_Stb_Festigkeitsklasse"
        Lbl_Stb_Festigkeitsklasse.Size = New System.Drawing.Size(49, 13)
        Lbl_Stb_Festigkeitsklasse.TabIndex = 5
        Lbl_Stb_Festigkeitsklasse.Text = "C20/25"
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(489, 46)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(39, 13)
        Label55.TabIndex = 4
        Label55.Text = "N/mm²"
        '
        'Lbl_Stb_Bezeichnung_DruckfestigkeitBeton
        '
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.AutoSize = True
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Location = New System.Drawing.Point(298, 46)
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Name = "Lbl_Stb_Bezeichnung_DruckfestigkeitBeton"
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Size = New System.Drawing.Size(127, 13)
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.TabIndex = 3
        Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Text = "BetonDruckfestigkeit fc,k"
        '
        'Lbl_Stb_Bezeichnung_Festigkeitsklasse
        '
        Lbl_Stb_Bezeichnung_Festigkeitsklasse.AutoSize = True
        Lbl_Stb_Bezeichnung_Festigkeitsklasse.Location = New System.Drawing.Point(6, 46)
        Lbl_Stb_Bezeichnung_Festigkeitsklasse.Name = "Lbl_Stb_Bezeichnung_Festigkeitsklasse"
        Lbl_Stb_Bezeichnung_Festigkeitsklasse.Size = New System.Drawing.Size(118, 13)
        Lbl_Stb_Bezeichnung_Festigkeitsklasse.TabIndex = 2
        Lbl_Stb_Bezeichnung_Festigkeitsklasse.Text = "Beton-Festigkeitsklasse"
        '
        'Lbl_Stahlbeton_MaszgLKStb
        '
        Lbl_Stahlbeton_MaszgLKStb.AutoSize = True
        Lbl_Stahlbeton_MaszgLKStb.Location = New System.Drawing.Point(250, 24)
        Lbl_Stahlbeton_MaszgLKStb.Name = "Lbl_Stahlbeton_MaszgLKStb"
        Lbl_Stahlbeton_MaszgLKStb.Size = New System.Drawing.Size(0, 13)
        Lbl_Stahlbeton_MaszgLKStb.TabIndex = 1
        '
        'Lbl_Stahlbeton_Bezeichnung_MaszgLKStb
        '
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.AutoSize = True
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Location = New System.Drawing.Point(6, 24)
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Name = "Lbl_Stahlbeton_Bezeichnung_MaszgLKStb"
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Size = New System.Drawing.Size(150, 13)
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.TabIndex = 0
        Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Text = "Maßgebende Lastkombination"
        '
        'PictureBox_SkizzeStb
        '
        PictureBox_SkizzeStb.BackColor = System.Drawing.Color.LightGray
        PictureBox_SkizzeStb.Image = My.Resources.Resources.Stahlbeton_Bezeichnungen_Selfmade
        PictureBox_SkizzeStb.Location = New System.Drawing.Point(697, 34)
        PictureBox_SkizzeStb.Name = "PictureBox_SkizzeStb"
        PictureBox_SkizzeStb.Size = New System.Drawing.Size(179, 149)
        PictureBox_SkizzeStb.TabIndex = 2
        PictureBox_SkizzeStb.TabStop = False
        '
        'PictureBox_LegendeStahlbeton
        '
        PictureBox_LegendeStahlbeton.Location = New System.Drawing.Point(13, 34)
        PictureBox_LegendeStahlbeton.Name = "PictureBox_LegendeStahlbeton"
        PictureBox_LegendeStahlbeton.Size = New System.Drawing.Size(673, 149)
        PictureBox_LegendeStahlbeton.TabIndex = 1
        PictureBox_LegendeStahlbeton.TabStop = False
        '
        'Lbl_Stahlbeton_Ueberschrift
        '
        Lbl_Stahlbeton_Ueberschrift.AutoSize = True
        Lbl_Stahlbeton_Ueberschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Stahlbeton_Ueberschrift.Location = New System.Drawing.Point(8, 10)
        Lbl_Stahlbeton_Ueberschrift.Name = "Lbl_Stahlbeton_Ueberschrift"
        Lbl_Stahlbeton_Ueberschrift.Size = New System.Drawing.Size(233, 16)
        Lbl_Stahlbeton_Ueberschrift.TabIndex = 0
        Lbl_Stahlbeton_Ueberschrift.Text = "Bemessung der Stahlbetonplatte"
        '
        'TabPage_Schallschutz
        '
        TabPage_Schallschutz.Controls.Add(Me.Btn_SS_Uebernehmen)
        TabPage_Schallschutz.Controls.Add(Me.PicBox_SS_Aufbau)
        TabPage_Schallschutz.Controls.Add(Me.PicBox_SS_Typ)
        TabPage_Schallschutz.Controls.Add(Me.Lbl_SS_Deckenaufbau)
        TabPage_Schallschutz.Controls.Add(Me.Lbl_SS_Deckentyp)
        TabPage_Schallschutz.Controls.Add(Me.ImageCmbAufbauten)
        TabPage_Schallschutz.Controls.Add(Me.ImageCmbDeckentypen)
        TabPage_Schallschutz.Controls.Add(Me.GroupBox_SS_Eingabe)
        TabPage_Schallschutz.Location = New System.Drawing.Point(4, 22)
        TabPage_Schallschutz.Name = "TabPage_Schallschutz"
        TabPage_Schallschutz.Size = New System.Drawing.Size(905, 630)
        TabPage_Schallschutz.TabIndex = 8
        TabPage_Schallschutz.Text = "Schallschutz"
        TabPage_Schallschutz.UseVisualStyleBackColor = True
        '
        'Btn_SS_Uebernehmen
        '
        Btn_SS_Uebernehmen.Location = New System.Drawing.Point(483, 314)
        Btn_SS_Uebernehmen.Name = "Btn_SS_Uebernehmen"
        Btn_SS_Uebernehmen.Size = New System.Drawing.Size(316, 39)
        Btn_SS_Uebernehmen.TabIndex = 46
        Btn_SS_Uebernehmen.Text = "Werte übernehmen"
        Btn_SS_Uebernehmen.UseVisualStyleBackColor = True
        '
        'PicBox_SS_Aufbau
        '
        PicBox_SS_Aufbau.Location = New System.Drawing.Point(113, 45)
        PicBox_SS_Aufbau.Name = "PicBox_SS_Aufbau"
        PicBox_SS_Aufbau.Size = New System.Drawing.Size(293, 96)
        PicBox_SS_Aufbau.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        PicBox_SS_Aufbau.TabIndex = 45
        PicBox_SS_Aufbau.TabStop = False
        '
        'PicBox_SS_Typ
        '
        PicBox_SS_Typ.Location = New System.Drawing.Point(113, 182)
        PicBox_SS_Typ.Name = "PicBox_SS_Typ"
        PicBox_SS_Typ.Size = New System.Drawing.Size(293, 96)
        PicBox_SS_Typ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        PicBox_SS_Typ.TabIndex = 44
        PicBox_SS_Typ.TabStop = False
        '
        'Lbl_SS_Deckenaufbau
        '
        Lbl_SS_Deckenaufbau.AutoSize = True
        Lbl_SS_Deckenaufbau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_SS_Deckenaufbau.Location = New System.Drawing.Point(17, 45)
        Lbl_SS_Deckenaufbau.Name = "Lbl_SS_Deckenaufbau"
        Lbl_SS_Deckenaufbau.Size = New System.Drawing.Size(90, 13)
        Lbl_SS_Deckenaufbau.TabIndex = 43
        Lbl_SS_Deckenaufbau.Text = "Deckenaufbau"
        '
        'Lbl_SS_Deckentyp
        '
        Lbl_SS_Deckentyp.AutoSize = True
        Lbl_SS_Deckentyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_SS_Deckentyp.Location = New System.Drawing.Point(17, 185)
        Lbl_SS_Deckentyp.Name = "Lbl_SS_Deckentyp"
        Lbl_SS_Deckentyp.Size = New System.Drawing.Size(68, 13)
        Lbl_SS_Deckentyp.TabIndex = 42
        Lbl_SS_Deckentyp.Text = "Deckentyp"
        '
        'ImageCmbAufbauten
        '
        ImageCmbAufbauten.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        ImageCmbAufbauten.DropDownHeight = 400
        ImageCmbAufbauten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ImageCmbAufbauten.FormattingEnabled = True
        ImageCmbAufbauten.ImageList = Nothing
        ImageCmbAufbauten.IntegralHeight = False
        ImageCmbAufbauten.ItemHeight = 60
        ImageCmbAufbauten.Location = New System.Drawing.Point(421, 45)
        ImageCmbAufbauten.Name = "ImageCmbAufbauten"
        ImageCmbAufbauten.Size = New System.Drawing.Size(476, 66)
        ImageCmbAufbauten.TabIndex = 3
        '
        'ImageCmbDeckentypen
        '
        ImageCmbDeckentypen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        ImageCmbDeckentypen.DropDownHeight = 400
        ImageCmbDeckentypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ImageCmbDeckentypen.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ImageCmbDeckentypen.FormattingEnabled = True
        ImageCmbDeckentypen.ImageList = Nothing
        ImageCmbDeckentypen.IntegralHeight = False
        ImageCmbDeckentypen.ItemHeight = 100
        ImageCmbDeckentypen.Location = New System.Drawing.Point(421, 182)
        ImageCmbDeckentypen.Name = "ImageCmbDeckentypen"
        ImageCmbDeckentypen.Size = New System.Drawing.Size(476, 106)
        ImageCmbDeckentypen.TabIndex = 2
        '
        'GroupBox_SS_Eingabe
        '
        GroupBox_SS_Eingabe.Controls.Add(Me.Btn_Schall_Publikation)
        GroupBox_SS_Eingabe.Controls.Add(Me.Label109)
        GroupBox_SS_Eingabe.Controls.Add(Me.Lbl_SS_TSD)
        GroupBox_SS_Eingabe.Controls.Add(Me.Tbx_Schall_Ln_w)
        GroupBox_SS_Eingabe.Location = New System.Drawing.Point(20, 407)
        GroupBox_SS_Eingabe.Name = "GroupBox_SS_Eingabe"
        GroupBox_SS_Eingabe.Size = New System.Drawing.Size(877, 139)
        GroupBox_SS_Eingabe.TabIndex = 0
        GroupBox_SS_Eingabe.TabStop = False
        GroupBox_SS_Eingabe.Text = "Prognose Schalldämmmaß der Decke ohne flankierende Wände!"
        '
        'Btn_Schall_Publikation
        '
        Btn_Schall_Publikation.Location = New System.Drawing.Point(15, 82)
        Btn_Schall_Publikation.Name = "Btn_Schall_Publikation"
        Btn_Schall_Publikation.Size = New System.Drawing.Size(391, 30)
        Btn_Schall_Publikation.TabIndex = 41
        Btn_Schall_Publikation.Text = "Werte aus Publikation ablesen!"
        Btn_Schall_Publikation.UseVisualStyleBackColor = True
        '
        'Label109
        '
        Label109.AutoSize = True
        Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label109.Location = New System.Drawing.Point(785, 45)
        Label109.Name = "Label109"
        Label109.Size = New System.Drawing.Size(22, 13)
        Label109.TabIndex = 39
        Label109.Text = "dB"
        '
        'Lbl_SS_TSD
        '
        Lbl_SS_TSD.AutoSize = True
        Lbl_SS_TSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_SS_TSD.Location = New System.Drawing.Point(12, 45)
        Lbl_SS_TSD.Name = "Lbl_SS_TSD"
        Lbl_SS_TSD.Size = New System.Drawing.Size(128, 13)
        Lbl_SS_TSD.TabIndex = 36
        Lbl_SS_TSD.Text = "Schalldämmmaß Ln,w"
        '
        'Tbx_Schall_Ln_w
        '
        Tbx_Schall_Ln_w.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tbx_Schall_Ln_w.Location = New System.Drawing.Point(677, 42)
        Tbx_Schall_Ln_w.Name = "Tbx_Schall_Ln_w"
        Tbx_Schall_Ln_w.Size = New System.Drawing.Size(88, 20)
        Tbx_Schall_Ln_w.TabIndex = 35
        Tbx_Schall_Ln_w.Text = "0"
        Tbx_Schall_Ln_w.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage_Ausgabe
        '
        TabPage_Ausgabe.Controls.Add(Me.Btn_Export_Dxf)
        TabPage_Ausgabe.Controls.Add(Me.GroupBox_ZuDruckendeElemente)
        TabPage_Ausgabe.Controls.Add(Me.GroupBox_DrucklisteGebrauchstauglichkeit)
        TabPage_Ausgabe.Controls.Add(Me.GroupBox_DrucklisteTragfaehigkeit)
        TabPage_Ausgabe.Controls.Add(Me.Btn_Ausdruck_Drucken)
        TabPage_Ausgabe.Controls.Add(Me.GrpBox_Ausgabe_Seitenkopf)
        TabPage_Ausgabe.Location = New System.Drawing.Point(4, 22)
        TabPage_Ausgabe.Name = "TabPage_Ausgabe"
        TabPage_Ausgabe.Size = New System.Drawing.Size(905, 630)
        TabPage_Ausgabe.TabIndex = 6
        TabPage_Ausgabe.Text = "Ausgabe"
        TabPage_Ausgabe.UseVisualStyleBackColor = True
        '
        'Btn_Export_Dxf
        '
        Btn_Export_Dxf.Location = New System.Drawing.Point(620, 478)
        Btn_Export_Dxf.Name = "Btn_Export_Dxf"
        Btn_Export_Dxf.Size = New System.Drawing.Size(256, 32)
        Btn_Export_Dxf.TabIndex = 5
        Btn_Export_Dxf.Text = "DXF erstellen"
        Btn_Export_Dxf.UseVisualStyleBackColor = True
        '
        'GroupBox_ZuDruckendeElemente
        '
        GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_SchwingungDrucken)
        GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_StbDrucken)
        GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_SchallschutzDrucken)
        GroupBox_ZuDruckendeElemente.Controls.Add(Me.CheckBox_BrandschutzDrucken)
        GroupBox_ZuDruckendeElemente.Location = New System.Drawing.Point(11, 129)
        GroupBox_ZuDruckendeElemente.Name = "GroupBox_ZuDruckendeElemente"
        GroupBox_ZuDruckendeElemente.Size = New System.Drawing.Size(865, 78)
        GroupBox_ZuDruckendeElemente.TabIndex = 4
        GroupBox_ZuDruckendeElemente.TabStop = False
        GroupBox_ZuDruckendeElemente.Text = "zu druckende Elemente"
        '
        'CheckBox_SchwingungDrucken
        '
        CheckBox_SchwingungDrucken.AutoSize = True
        CheckBox_SchwingungDrucken.Checked = True
        CheckBox_SchwingungDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_SchwingungDrucken.Location = New System.Drawing.Point(8, 32)
        CheckBox_SchwingungDrucken.Name = "CheckBox_SchwingungDrucken"
        CheckBox_SchwingungDrucken.Size = New System.Drawing.Size(135, 17)
        CheckBox_SchwingungDrucken.TabIndex = 3
        CheckBox_SchwingungDrucken.Text = "Schwingungsnachweis"
        CheckBox_SchwingungDrucken.UseVisualStyleBackColor = True
        '
        'CheckBox_StbDrucken
        '
        CheckBox_StbDrucken.AutoSize = True
        CheckBox_StbDrucken.Checked = True
        CheckBox_StbDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_StbDrucken.Location = New System.Drawing.Point(228, 32)
        CheckBox_StbDrucken.Name = "CheckBox_StbDrucken"
        CheckBox_StbDrucken.Size = New System.Drawing.Size(128, 17)
        CheckBox_StbDrucken.TabIndex = 2
        CheckBox_StbDrucken.Text = "Stahlbetonnachweise"
        CheckBox_StbDrucken.UseVisualStyleBackColor = True
        '
        'CheckBox_SchallschutzDrucken
        '
        CheckBox_SchallschutzDrucken.AutoSize = True
        CheckBox_SchallschutzDrucken.Checked = True
        CheckBox_SchallschutzDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_SchallschutzDrucken.Location = New System.Drawing.Point(464, 32)
        CheckBox_SchallschutzDrucken.Name = "CheckBox_SchallschutzDrucken"
        CheckBox_SchallschutzDrucken.Size = New System.Drawing.Size(131, 17)
        CheckBox_SchallschutzDrucken.TabIndex = 1
        CheckBox_SchallschutzDrucken.Text = "Schallschutznachweis"
        CheckBox_SchallschutzDrucken.UseVisualStyleBackColor = True
        '
        'CheckBox_BrandschutzDrucken
        '
        CheckBox_BrandschutzDrucken.AutoSize = True
        CheckBox_BrandschutzDrucken.Checked = True
        CheckBox_BrandschutzDrucken.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_BrandschutzDrucken.Location = New System.Drawing.Point(672, 32)
        CheckBox_BrandschutzDrucken.Name = "CheckBox_BrandschutzDrucken"
        CheckBox_BrandschutzDrucken.Size = New System.Drawing.Size(130, 17)
        CheckBox_BrandschutzDrucken.TabIndex = 0
        CheckBox_BrandschutzDrucken.Text = "Brandschutznachweis"
        CheckBox_BrandschutzDrucken.UseVisualStyleBackColor = True
        '
        'GroupBox_DrucklisteGebrauchstauglichkeit
        '
        GroupBox_DrucklisteGebrauchstauglichkeit.Controls.Add(Me.Btn_RemovePrintElementsGGT)
        GroupBox_DrucklisteGebrauchstauglichkeit.Controls.Add(Me.ListViewPrintGGT)
        GroupBox_DrucklisteGebrauchstauglichkeit.Controls.Add(Me.CheckBox_Druck_DrucklisteGGT)
        GroupBox_DrucklisteGebrauchstauglichkeit.Location = New System.Drawing.Point(441, 213)
        GroupBox_DrucklisteGebrauchstauglichkeit.Name = "GroupBox_DrucklisteGebrauchstauglichkeit"
        GroupBox_DrucklisteGebrauchstauglichkeit.Size = New System.Drawing.Size(435, 249)
        GroupBox_DrucklisteGebrauchstauglichkeit.TabIndex = 3
        GroupBox_DrucklisteGebrauchstauglichkeit.TabStop = False
        GroupBox_DrucklisteGebrauchstauglichkeit.Text = "Druckliste für die Gebrauchstauglichkeitsergebnisse"
        '
        'Btn_RemovePrintElementsGGT
        '
        Btn_RemovePrintElementsGGT.Location = New System.Drawing.Point(139, 212)
        Btn_RemovePrintElementsGGT.Name = "Btn_RemovePrintElementsGGT"
        Btn_RemovePrintElementsGGT.Size = New System.Drawing.Size(178, 27)
        Btn_RemovePrintElementsGGT.TabIndex = 2
        Btn_RemovePrintElementsGGT.Text = "Druckliste löschen!"
        Btn_RemovePrintElementsGGT.UseVisualStyleBackColor = True
        '
        'ListViewPrintGGT
        '
        ListViewPrintGGT.Location = New System.Drawing.Point(6, 54)
        ListViewPrintGGT.Name = "ListViewPrintGGT"
        ListViewPrintGGT.Size = New System.Drawing.Size(423, 152)
        ListViewPrintGGT.TabIndex = 1
        ListViewPrintGGT.UseCompatibleStateImageBehavior = False
        ListViewPrintGGT.View = System.Windows.Forms.View.List
        '
        'CheckBox_Druck_DrucklisteGGT
        '
        CheckBox_Druck_DrucklisteGGT.AutoSize = True
        CheckBox_Druck_DrucklisteGGT.Checked = True
        CheckBox_Druck_DrucklisteGGT.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_Druck_DrucklisteGGT.Location = New System.Drawing.Point(21, 31)
        CheckBox_Druck_DrucklisteGGT.Name = "CheckBox_Druck_DrucklisteGGT"
        CheckBox_Druck_DrucklisteGGT.Size = New System.Drawing.Size(180, 17)
        CheckBox_Druck_DrucklisteGGT.TabIndex = 0
        CheckBox_Druck_DrucklisteGGT.Text = "In den Ausdruck mit einbeziehen"
        CheckBox_Druck_DrucklisteGGT.UseVisualStyleBackColor = True
        '
        'GroupBox_DrucklisteTragfaehigkeit
        '
        GroupBox_DrucklisteTragfaehigkeit.Controls.Add(Me.Btn_RemovePrintElementsGZT)
        GroupBox_DrucklisteTragfaehigkeit.Controls.Add(Me.ListViewPrintGZT)
        GroupBox_DrucklisteTragfaehigkeit.Controls.Add(Me.CheckBox_Druck_DrucklisteGZT)
        GroupBox_DrucklisteTragfaehigkeit.Location = New System.Drawing.Point(8, 213)
        GroupBox_DrucklisteTragfaehigkeit.Name = "GroupBox_DrucklisteTragfaehigkeit"
        GroupBox_DrucklisteTragfaehigkeit.Size = New System.Drawing.Size(422, 249)
        GroupBox_DrucklisteTragfaehigkeit.TabIndex = 2
        GroupBox_DrucklisteTragfaehigkeit.TabStop = False
        GroupBox_DrucklisteTragfaehigkeit.Text = "Druckliste für die Tragfähigkeitsergebnisse"
        '
        'Btn_RemovePrintElementsGZT
        '
        Btn_RemovePrintElementsGZT.Location = New System.Drawing.Point(116, 212)
        Btn_RemovePrintElementsGZT.Name = "Btn_RemovePrintElementsGZT"
        Btn_RemovePrintElementsGZT.Size = New System.Drawing.Size(178, 27)
        Btn_RemovePrintElementsGZT.TabIndex = 2
        Btn_RemovePrintElementsGZT.Text = "Druckliste löschen!"
        Btn_RemovePrintElementsGZT.UseVisualStyleBackColor = True
        '
        'ListViewPrintGZT
        '
        ListViewPrintGZT.AutoArrange = False
        ListViewPrintGZT.Location = New System.Drawing.Point(6, 54)
        ListViewPrintGZT.Name = "ListViewPrintGZT"
        ListViewPrintGZT.Size = New System.Drawing.Size(410, 152)
        ListViewPrintGZT.TabIndex = 1
        ListViewPrintGZT.UseCompatibleStateImageBehavior = False
        ListViewPrintGZT.View = System.Windows.Forms.View.List
        '
        'CheckBox_Druck_DrucklisteGZT
        '
        CheckBox_Druck_DrucklisteGZT.AutoSize = True
        CheckBox_Druck_DrucklisteGZT.Checked = True
        CheckBox_Druck_DrucklisteGZT.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_Druck_DrucklisteGZT.Location = New System.Drawing.Point(16, 31)
        CheckBox_Druck_DrucklisteGZT.Name = "CheckBox_Druck_DrucklisteGZT"
        CheckBox_Druck_DrucklisteGZT.Size = New System.Drawing.Size(180, 17)
        CheckBox_Druck_DrucklisteGZT.TabIndex = 0
        CheckBox_Druck_DrucklisteGZT.Text = "In den Ausdruck mit einbeziehen"
        CheckBox_Druck_DrucklisteGZT.UseVisualStyleBackColor = True
        '
        'Btn_Ausdruck_Drucken
        '
        Btn_Ausdruck_Drucken.Enabled = False
        Btn_Ausdruck_Drucken.Location = New System.Drawing.Point(14, 478)
        Btn_Ausdruck_Drucken.Name = "Btn_Ausdruck_Drucken"
        Btn_Ausdruck_Drucken.Size = New System.Drawing.Size(256, 32)
        Btn_Ausdruck_Drucken.TabIndex = 1
        Btn_Ausdruck_Drucken.Text = "Drucken"
        Btn_Ausdruck_Drucken.UseVisualStyleBackColor = True
        '
        'GrpBox_Ausgabe_Seitenkopf
        '
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Tbx_Ausdruck_Position)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Tbx_Ausdruck_Projekt)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Lbl_Ausdruck_Position)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Lbl_Ausdruck_Projekt)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Btn_Ausdruck_SeitenkopfSpeichern)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Btn_Ausdruck_SeitenkopfLaden)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.RichTextBox_Seitenkopf)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.Btn_Ausgabe_LogoLaden)
        GrpBox_Ausgabe_Seitenkopf.Controls.Add(Me.PictureBox_Firmenlogo)
        GrpBox_Ausgabe_Seitenkopf.Location = New System.Drawing.Point(8, 3)
        GrpBox_Ausgabe_Seitenkopf.Name = "GrpBox_Ausgabe_Seitenkopf"
        GrpBox_Ausgabe_Seitenkopf.Size = New System.Drawing.Size(868, 120)
        GrpBox_Ausgabe_Seitenkopf.TabIndex = 0
        GrpBox_Ausgabe_Seitenkopf.TabStop = False
        GrpBox_Ausgabe_Seitenkopf.Text = "Seitenkopf"
        '
        'Tbx_Ausdruck_Position
        '
        Tbx_Ausdruck_Position.Location = New System.Drawing.Point(708, 64)
        Tbx_Ausdruck_Position.Name = "Tbx_Ausdruck_Position"
        Tbx_Ausdruck_Position.Size = New System.Drawing.Size(136, 20)
        Tbx_Ausdruck_Position.TabIndex = 8
        Tbx_Ausdruck_Position.Text = "1"
        '
        'Tbx_Ausdruck_Projekt
        '
        Tbx_Ausdruck_Projekt.Location = New System.Drawing.Point(708, 33)
        Tbx_Ausdruck_Projekt.Name = "Tbx_Ausdruck_Projekt"
        Tbx_Ausdruck_Projekt.Size = New System.Drawing.Size(136, 20)
        Tbx_Ausdruck_Projekt.TabIndex = 7
        Tbx_Ausdruck_Projekt.Text = "HBV"
        '
        'Lbl_Ausdruck_Position
        '
        Lbl_Ausdruck_Position.AutoSize = True
        Lbl_Ausdruck_Position.Location = New System.Drawing.Point(643, 67)
        Lbl_Ausdruck_Position.Name = "Lbl_Ausdruck_Position"
        Lbl_Ausdruck_Position.Size = New System.Drawing.Size(47, 13)
        Lbl_Ausdruck_Position.TabIndex = 6
        Lbl_Ausdruck_Position.Text = "Position:"
        '
        'Lbl_Ausdruck_Projekt
        '
        Lbl_Ausdruck_Projekt.AutoSize = True
        Lbl_Ausdruck_Projekt.Location = New System.Drawing.Point(643, 36)
        Lbl_Ausdruck_Projekt.Name = "Lbl_Ausdruck_Projekt"
        Lbl_Ausdruck_Projekt.Size = New System.Drawing.Size(43, 13)
        Lbl_Ausdruck_Projekt.TabIndex = 5
        Lbl_Ausdruck_Projekt.Text = "Projekt:"
        '
        'Btn_Ausdruck_SeitenkopfSpeichern
        '
        Btn_Ausdruck_SeitenkopfSpeichern.Location = New System.Drawing.Point(512, 61)
        Btn_Ausdruck_SeitenkopfSpeichern.Name = "Btn_Ausdruck_SeitenkopfSpeichern"
        Btn_Ausdruck_SeitenkopfSpeichern.Size = New System.Drawing.Size(105, 25)
        Btn_Ausdruck_SeitenkopfSpeichern.TabIndex = 4
        Btn_Ausdruck_SeitenkopfSpeichern.Text = "Speichern"
        Btn_Ausdruck_SeitenkopfSpeichern.UseVisualStyleBackColor = True
        '
        'Btn_Ausdruck_SeitenkopfLaden
        '
        Btn_Ausdruck_SeitenkopfLaden.Location = New System.Drawing.Point(512, 30)
        Btn_Ausdruck_SeitenkopfLaden.Name = "Btn_Ausdruck_SeitenkopfLaden"
        Btn_Ausdruck_SeitenkopfLaden.Size = New System.Drawing.Size(105, 25)
        Btn_Ausdruck_SeitenkopfLaden.TabIndex = 3
        Btn_Ausdruck_SeitenkopfLaden.Text = "Laden"
        Btn_Ausdruck_SeitenkopfLaden.UseVisualStyleBackColor = True
        '
        'RichTextBox_Seitenkopf
        '
        RichTextBox_Seitenkopf.Location = New System.Drawing.Point(291, 19)
        RichTextBox_Seitenkopf.Name = "RichTextBox_Seitenkopf"
        RichTextBox_Seitenkopf.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        RichTextBox_Seitenkopf.Size = New System.Drawing.Size(215, 88)
        RichTextBox_Seitenkopf.TabIndex = 2
        RichTextBox_Seitenkopf.Text = "Musterfirma AG" & Global.Microsoft.VisualBasic.ChrW(10) & "Beispielweg 1" & Global.Microsoft.VisualBasic.ChrW(10) & "CH-0000 Musterstadt" & ""
        '
        'Btn_Ausgabe_LogoLaden
        '
        Btn_Ausgabe_LogoLaden.Location = New System.Drawing.Point(168, 19)
        Btn_Ausgabe_LogoLaden.Name = "Btn_Ausgabe_LogoLaden"
        Btn_Ausgabe_LogoLaden.Size = New System.Drawing.Size(105, 89)
        Btn_Ausgabe_LogoLaden.TabIndex = 1
        Btn_Ausgabe_LogoLaden.Text = "Laden"
        Btn_Ausgabe_LogoLaden.UseVisualStyleBackColor = True
        '
        'PictureBox_Firmenlogo
        '
        PictureBox_Firmenlogo.Location = New System.Drawing.Point(6, 19)
        PictureBox_Firmenlogo.Name = "PictureBox_Firmenlogo"
        PictureBox_Firmenlogo.Size = New System.Drawing.Size(150, 90)
        PictureBox_Firmenlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox_Firmenlogo.TabIndex = 0
        PictureBox_Firmenlogo.TabStop = False
        '
        'TabPage_Info
        '
        TabPage_Info.Controls.Add(Me.WebBrowser)
        TabPage_Info.Location = New System.Drawing.Point(4, 22)
        TabPage_Info.Name = "TabPage_Info"
        TabPage_Info.Size = New System.Drawing.Size(905, 630)
        TabPage_Info.TabIndex = 9
        TabPage_Info.Text = "Info"
        TabPage_Info.UseVisualStyleBackColor = True
        '
        'WebBrowser
        '
        WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        WebBrowser.Location = New System.Drawing.Point(0, 0)
        WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        WebBrowser.Name = "WebBrowser"
        WebBrowser.Size = New System.Drawing.Size(905, 630)
        WebBrowser.TabIndex = 0
        WebBrowser.Url = New System.Uri("http://www.musterfirma.example", System.UriKind.Absolute)
        '
        'Lbl_System_Bemessungsnorm
        '
        Lbl_System_Bemessungsnorm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Lbl_System_Bemessungsnorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_System_Bemessungsnorm.Location = New System.Drawing.Point(741, 0)
        Lbl_System_Bemessungsnorm.Name = "Lbl_System_Bemessungsnorm"
        Lbl_System_Bemessungsnorm.Size = New System.Drawing.Size(168, 24)
        Lbl_System_Bemessungsnorm.TabIndex = 3
    End Sub

#End Region

End Class
