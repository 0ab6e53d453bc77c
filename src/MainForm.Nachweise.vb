Imports System.Math

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Brandschutznachweis"

    ''' <summary>
    ''' Fire check for HbvTraeger.Feuerwiderstand: fire design values of the timber, stresses and
    ''' utilisations of the residual section under the fire combination, and the shear coverage
    ''' of the connector rows that still work in the fire.
    ''' </summary>
    Private Sub Brandschutznachweis()
        Dim bs As New Brandschutz(HbvTraeger)

        Lbl_BS_Abbrandrate.Text = bs.Abbrandrate.ToString("0.00")
        Lbl_BS_fm_d_fi.Text = bs.BiegefestigkeitBrand.ToString("0.00")
        Lbl_BS_fc_0_d_fi.Text = bs.Druckfestigkeit_0_Brand.ToString("0.00")
        Lbl_BS_fc_90_d_fi.Text = bs.Druckfestigkeit_90_Brand.ToString("0.00")
        Lbl_BS_ft_0_d_fi.Text = bs.Zugfestigkeit_0_Brand.ToString("0.00")
        Lbl_BS_ft_90_d_fi.Text = bs.Zugfestigkeit_90_Brand.ToString("0.00")
        Lbl_BS_fv_d_fi.Text = bs.SchubfestigkeitBrand.ToString("0.00")
        Lbl_BS_E_d_fi.Text = bs.EmodulBrand.ToString("0")

        ' Brandschutz takes the DIN and SIA rules for those norms and the EC rules for all others.
        Select Case HbvTraeger.Bemessungsnorm
            Case Enums.Bemessungsnormen.DIN1052_2004
                Lbl_BS_Brandschutznorm.Text = "DIN 4102-22:2004-11"
            Case Enums.Bemessungsnormen.SIA_265
                Lbl_BS_Brandschutznorm.Text = "SIA 265:2012"
            Case Else
                Lbl_BS_Brandschutznorm.Text = "EN 1995-1-2:2004"
        End Select

        ' The fire combination needs the calculation of the connector tab.
        If HbvTraeger.LFK_Tragfaehigkeit Is Nothing OrElse HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft Is Nothing Then Exit Sub
        Dim Brand As Lastkombination = HbvTraeger.LFK_Tragfaehigkeit.LastkombinationBrand

        ' Residual section: charred on both sides and on the underside.
        Dim hb As Holzbalken = HbvTraeger.Holzbalken
        Dim b As Double = hb.Balkenbreite - 2 * bs.Abbrandtiefe
        Dim h As Double = hb.Balkenhoehe - bs.Abbrandtiefe
        Dim A, Wo, Wu As Double
        If hb.IsDippelbaum Then
            Dim db As New BaSys.Statik.DippelBaum(b, h, hb.RadiusDippelbaum)
            A = db.Flaeche_Gesamt
            Wo = db.WyO
            Wu = db.WyU
        Else
            A = b * h
            Wo = b * h ^ 2 / 6
            Wu = Wo
        End If

        Dim sigMo(Rechenpunkte), sigMu(Rechenpunkte), sigN(Rechenpunkte), sigV(Rechenpunkte) As Double
        Dim etaO(Rechenpunkte), etaU(Rechenpunkte), etaV(Rechenpunkte) As Double
        Dim etaN As Double
        For i As Integer = 0 To Rechenpunkte
            Dim z As Zustandsvektor = Brand.Schnittgroessen_t0(i)
            sigMo(i) = z.Moment_Holz / Wo
            sigMu(i) = z.Moment_Holz / Wu
            sigN(i) = z.Normalkraft_Holz / A
            sigV(i) = 1.5 * z.Querkraft_Holz / A / hb.kcr
            ' As HbvTraeger.Berechnung: compression squared with its sign, tension linear.
            If sigN(i) < 0 Then
                etaN = -(sigN(i) / bs.Druckfestigkeit_0_Brand) ^ 2
            Else
                etaN = sigN(i) / bs.Zugfestigkeit_0_Brand
            End If
            etaO(i) = Abs(-sigMo(i) / bs.BiegefestigkeitBrand + etaN)
            etaU(i) = Abs(sigMu(i) / bs.BiegefestigkeitBrand + etaN)
            etaV(i) = Abs(sigV(i) / bs.SchubfestigkeitBrand)
        Next
        HbvTraeger.Sigma_M_oben_Bs = sigMo
        HbvTraeger.Sigma_M_unten_Bs = sigMu
        HbvTraeger.Sigma_N_Bs = sigN
        HbvTraeger.Sigma_V_Bs = sigV
        HbvTraeger.Eta_Rand_oben_Bs = etaO
        HbvTraeger.Eta_Rand_unten_Bs = etaU
        HbvTraeger.Eta_Schub_Bs = etaV

        EtaPanel_BS_Randspannung.Value = Max(Feldoperationen.Feldmaximum(etaO), Feldoperationen.Feldmaximum(etaU)) * 100
        EtaPanel_BS_Randspannung.Refresh()
        EtaPanel_BS_Schubspannung.Value = Feldoperationen.Feldmaximum(etaV) * 100
        EtaPanel_BS_Schubspannung.Refresh()

        ' The coverage picture is drawn as on the connector tab, with the beam put into the fire
        ' state for the drawing: the shear flow of the fire combination (it has no t -> oo state)
        ' and the connector rows that still work, then everything is put back.
        Dim Querkraft As Lastkombination = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft
        Dim t0() As Zustandsvektor = Querkraft.Schnittgroessen_t0
        Dim too() As Zustandsvektor = Querkraft.Schnittgroessen_too
        Dim Reihen As Integer = HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen
        Try
            Querkraft.Schnittgroessen_t0 = Brand.Schnittgroessen_t0
            Querkraft.Schnittgroessen_too = Brand.Schnittgroessen_t0
            HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen = bs.FunktionierendeVerbinderReihen

            Schubdeckung_BS = New Bitmap(PictureBox_BS_Schubdeckung.Width, PictureBox_BS_Schubdeckung.Height)
            print_Schubdeckung_BS = New Bitmap(Seitenbreite, PictureBox_BS_Schubdeckung.Height * 5)
            print_Schubdeckung_BS.SetResolution(Resolution, Resolution)
            Dim Zeichner As New Grafix.SchubdeckungDraw
            Zeichner.Draw(HbvTraeger, Schubdeckung_BS.Size, Graphics.FromImage(Schubdeckung_BS))
            Zeichner.Draw(HbvTraeger, print_Schubdeckung_BS.Size, Graphics.FromImage(print_Schubdeckung_BS))
        Finally
            Querkraft.Schnittgroessen_t0 = t0
            Querkraft.Schnittgroessen_too = too
            HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen = Reihen
        End Try

        PictureBox_BS_ideellerRestquerschnitt.Refresh()
        PictureBox_BS_Schubdeckung.Refresh()
        FlagBS_made = True
    End Sub

#End Region

#Region "Stahlbeton"

    ''' <summary>
    ''' Designs the slab (reinforcement at the bottom face) for the largest sagging moment of the
    ''' governing concrete combination and compares with the chosen bars; the transverse bars
    ''' must carry 20 % of the longitudinal ones.
    ''' </summary>
    Private Sub RefreshStahlbetonNachweis()
        If HbvTraeger.LFK_Tragfaehigkeit Is Nothing OrElse HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton Is Nothing Then Exit Sub
        Dim Kombination As Lastkombination = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton
        Dim Platte As Betonplatte = HbvTraeger.BetonPlatte

        Dim z As Zustandsvektor = Kombination.Schnittgroessen_t0(0)
        For i As Integer = 0 To Rechenpunkte
            If Kombination.Schnittgroessen_t0(i).Moment_Beton > z.Moment_Beton Then z = Kombination.Schnittgroessen_t0(i)
            If Kombination.Schnittgroessen_too(i).Moment_Beton > z.Moment_Beton Then z = Kombination.Schnittgroessen_too(i)
        Next

        Dim Bem As New StbBem(Platte.EffPlattenbreite, Platte.Plattendicke, Platte.fck, Platte.StatischeHoehe)
        Bem.MEd = z.Moment_Beton
        Bem.NEd = z.Normalkraft_Beton
        Bem.Berechnen_EC2()

        Lbl_Stahlbeton_MaszgLKStb.Text = Kombination.Name
        Lbl_Stb_Med.Text = (z.Moment_Beton / 1000000.0).ToString("0.00")
        Lbl_Stb_Ned.Text = (z.Normalkraft_Beton / 1000.0).ToString("0.00")
        Lbl_Stb_Zs1.Text = Platte.zs.ToString("0.0")
        ' Moment about the bars, related to b·d²·fcd.
        Tbx_Stb_MuehEds.Text = ((z.Moment_Beton - z.Normalkraft_Beton * Platte.zs) / (Platte.EffPlattenbreite * Platte.StatischeHoehe ^ 2 * Platte.fcd)).ToString("0.000")

        ' mm² over the slab width → cm²/m
        Dim erfLaengs As Double = Max(0, Bem.As1) / Platte.EffPlattenbreite * 10
        Dim vorhLaengs As Double = PI * Platte.Stabdurchmesser_laengs ^ 2 / 4 / Platte.Stababstand_laengs * 10
        Dim erfQuer As Double = 0.2 * erfLaengs
        Dim vorhQuer As Double = PI * Platte.Stabdurchmesser_quer ^ 2 / 4 / Platte.Stababstand_quer * 10
        Tbx_ErfAs.Text = erfLaengs.ToString("0.00")
        Tbx_Stb_vorhLaengsbewehrung.Text = vorhLaengs.ToString("0.00")
        Tbx_Stb_ErfQuerbewehrung.Text = erfQuer.ToString("0.00")
        Tbx_Stb_vorhQuerbewehrung.Text = vorhQuer.ToString("0.00")

        Lbl_Stb_Warnung.Text = If(Bem.Druckbewehrung_erforderlich, Sprache.String_Betonquerschnitt_zu_gering, "")
        Dim ok As Boolean = vorhLaengs >= erfLaengs And vorhQuer >= erfQuer And Not Bem.Druckbewehrung_erforderlich
        Lbl_StahlbetonSmileyLaengsbewehrung.Image = ImageList_Smileys.Images(If(ok, 0, 1))

        PictureBox_LegendeStahlbeton.Refresh()
    End Sub

#End Region

#Region "Schwingungsnachweis"

    Private Sub Btn_Schwingungsnachweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Schwingungsnachweis.Click
        HbvTraeger.Deckenbreite_m = ParseDbl(Tbx_Deckenbreite.Text)

        Dim w As Double = HbvTraeger.VerformungSchwingungWinstQperm
        Dim f0 As Double = HbvTraeger.Eigenfrequenz_f0
        ' m/N → mm/kN and m/(N·s²) → mm/s per N·s
        Dim wF As Double = HbvTraeger.EinzellastSteifigkeit_w_F * 1000000.0
        Dim v As Double = HbvTraeger.Einheitsgeschwindigkeitsreaktion(HbvTraeger.Deckenbreite_m, HbvTraeger.QuasistaendingeMasse) * 1000

        Tbx_DurchbiegungSchwingung.Text = w.ToString("0.00")
        Tbx_Eigenfrequenz.Text = f0.ToString("0.00")
        Tbx_Sondernachweis1.Text = wF.ToString("0.000")
        Tbx_Sondernachweis2.Text = v.ToString("0.000")
        ' N·m²/m → kNm²
        Lbl_Schwingungen_Steifigkeit_Em.Text = (HbvTraeger.EffSteifigkeitSpannrichtung / 1000).ToString("0")

        Dim okW As Boolean = w <= ParseDbl(Tbx_Grenz_Schwingung_Durchbiegung.Text)
        Dim okF As Boolean = f0 >= ParseDbl(Tbx_Grenz_Eigenfrequenz.Text)
        Dim okWF As Boolean = wF <= ParseDbl(Tbx_Grenz_Sondernachweis1.Text)
        Dim okV As Boolean = v <= ParseDbl(Tbx_Grenz_Sondernachweis2.Text)
        PictureBox_SmileySchwingungDurchbiegung.Image = ImageList_Smileys.Images(If(okW, 0, 1))
        PictureBox_SmileySchwingungEigenfrequenz.Image = ImageList_Smileys.Images(If(okF, 0, 1))
        PictureBox_SmileySchwingungEinzelkraft.Image = ImageList_Smileys.Images(If(okWF, 0, 1))
        PictureBox_SmileySchwingungImpuls.Image = ImageList_Smileys.Images(If(okV, 0, 1))
        Lbl_Schwingungen_NachweisOK.Visible = okW And okF And okWF And okV

        print_Schwingung = Druckbild(GroupBoxSchwingungsnachweis, GroupBoxSchwingungsnachweis.Height)
    End Sub

#End Region

#Region "Schallschutz"

    ''' <summary>
    ''' Ln,w from the table TrittschallschutzMatrixLaden loaded: row = floor type, column =
    ''' build-up.
    ''' </summary>
    Private Sub Btn_SS_Uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SS_Uebernehmen.Click
        Tbx_Schall_Ln_w.Text = TsdMatrix.Tables("Trittschall").Rows(ImageCmbDeckentypen.SelectedIndex).Item(ImageCmbAufbauten.SelectedIndex).ToString
    End Sub

    ''' <summary>
    ''' Keeps the sound part of the report in step with Ln,w (the handlers of the floor type and
    ''' build-up call it too): the tab drawn onto its print picture.
    ''' </summary>
    Private Sub Tbx_Schall_Ln_w_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbx_Schall_Ln_w.TextChanged
        print_Schallschutz = Druckbild(TabPage_Schallschutz, GroupBox_SS_Eingabe.Bottom)
    End Sub

#End Region

#Region "Druckbilder der Nachweise"

    ''' <summary>
    ''' Print picture of Box down to Hoehe as the tab shows it, scaled to Seitenbreite (at the
    ''' bitmap's 96 dpi the controls' fonts come out as on the screen before the scaling).
    ''' </summary>
    Private Function Druckbild(ByVal Box As Control, ByVal Hoehe As Integer) As Bitmap
        Dim Bild As New Bitmap(Seitenbreite, Hoehe * Seitenbreite \ Box.Width)
        Using G As Graphics = Graphics.FromImage(Bild)
            G.ScaleTransform(CSng(Seitenbreite / Box.Width), CSng(Seitenbreite / Box.Width))
            Abbilden(Box, G, Point.Empty)
        End Using
        Return Bild
    End Function

    ''' <summary>
    ''' Draws the texts and pictures of the controls in Box (Ort = its place in the picture) where
    ''' the tab shows them. Buttons stay out, and so do controls hidden on a shown tab (on a hidden
    ''' tab every control reads as hidden).
    ''' </summary>
    Private Sub Abbilden(ByVal Box As Control, ByVal G As Graphics, ByVal Ort As Point)
        For Each C As Control In Box.Controls
            If TypeOf C Is ButtonBase OrElse (Box.Visible And Not C.Visible) Then Continue For
            Dim R As New Rectangle(Ort.X + C.Left, Ort.Y + C.Top, C.Width, C.Height)
            If TypeOf C Is PictureBox Then
                ' Fitted into the box, as PictureBoxSizeMode.Zoom shows it.
                Dim Bild As Image = CType(C, PictureBox).Image
                If Bild Is Nothing Then Continue For
                Dim f As Double = Min(R.Width / Bild.Width, R.Height / Bild.Height)
                G.DrawImage(Bild, CSng(R.X + (R.Width - Bild.Width * f) / 2), CSng(R.Y + (R.Height - Bild.Height * f) / 2), CSng(Bild.Width * f), CSng(Bild.Height * f))
            Else
                G.DrawString(C.Text, C.Font, Brushes.Black, R.X, R.Y)
                If TypeOf C Is GroupBox Then Abbilden(C, G, R.Location)
            End If
        Next
    End Sub

#End Region

End Class
