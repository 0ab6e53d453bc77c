' Handles closing, the quit and language menus, and tab navigation of the main window, and moves
' the System tab's inputs into the beam model HbvTraeger. On close, the chosen norm, the language
' and two hint flags are written to row 0 of the Defaultdaten table, and the whole Configs set is
' saved as XML. The quit menu closes the form, which raises that save. Tab selection may move only
' one step forward or back from TabControlIndex, and each newly shown page runs its Enter routine
' once. Leaving the System tab converts inputs to millimetres, reads timber strengths from
' Holzwerkstoffe, picks the concrete norm and class, builds a new Betonplatte from the largest
' partial span, and clears the proof flags so earlier results don't carry over.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '###################
    ' Beim Schliessen die Einstellungen speichern
    '###################
    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Norm Speichern
        Select Case Norm
            ' The norm text goes into column 1 of row 0 by position, while the later values are
            ' addressed by column name. The Else branch means any norm not listed, SIA_265
            ' included, is saved as the SIA text.
            Case Enums.Bemessungsnormen.DIN1052_2004
                Configs.Tables("Defaultdaten").Rows(0)(1) = "DIN 1052:2008"
            Case Enums.Bemessungsnormen.EC5
                Configs.Tables("Defaultdaten").Rows(0)(1) = "Eurocode 5"
            Case Enums.Bemessungsnormen.NTC_2008
                Configs.Tables("Defaultdaten").Rows(0)(1) = "NTC:2008"
            Case Else
                Configs.Tables("Defaultdaten").Rows(0)(1) = "SIA 265:2012"
        End Select
        'SPRACHE Speichern
        Configs.Tables("Defaultdaten").Rows(0)("Sprache") = Sprache.Sprache

        'VerbinderHinweis Speichern
        Configs.Tables("Defaultdaten").Rows(0)("VerbinderOptiHinweis") = Flag_ZeigeVerbinderOptiDlg.ToString

        'BrandschutzHinweis Speichern
        Configs.Tables("Defaultdaten").Rows(0)("BrandschutzHinweis") = Flag_ZeigeBrandschutzHinweisDlg.ToString
        ' WriteXml saves every table in Configs, not only Defaultdaten. The hint flags were stored
        ' as the Boolean's text, "True" or "False".
        Try
            Configs.WriteXml(UserData_Dir & "\config.xml")
        Catch
            ' Any exception from the write is caught, whatever its cause, and only shown with
            ' style 48, an exclamation icon. The form still closes, so the settings changed above
            ' are not saved.
            MsgBox("Config file is missing!", 48)
        End Try
    End Sub

    '############################################################
    '                MENÜ Methoden
    '############################################################

    '-----------------Beenden---------------------------------------------------
    Private Sub MenuItem_Beenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_quit.Click
        ' Close raises FormClosing, so the settings are saved here before Dispose frees the form.
        Me.Close()
        Me.Dispose()
    End Sub

    'Sprache deutsch
    '-------------------------------------------------------------------------------
    Private Sub DeutschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeutschToolStripMenuItem.Click
        ' The six language handlers differ only in the lowercase key they pass to SpracheAendern.
        SpracheAendern("german")
    End Sub

    'english
    '-------------------------------------------------------------------------------
    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        SpracheAendern("english")
    End Sub

    'francais
    '-------------------------------------------------------------------------------
    Private Sub FrenshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrenshToolStripMenuItem.Click
        SpracheAendern("french")
    End Sub

    'Italian
    '-------------------------------------------------------------------------------
    Private Sub ItalianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianToolStripMenuItem.Click
        SpracheAendern("italian")
    End Sub

    'Polish
    '-------------------------------------------------------------------------------
    Private Sub PolishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PolishToolStripMenuItem.Click
        SpracheAendern("polish")
    End Sub

    'Spanish
    '-------------------------------------------------------------------------------
    Private Sub SpanishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpanishToolStripMenuItem.Click
        SpracheAendern("spanish")
    End Sub

    '##################################################
    '          Eingaben übertragen
    '##################################################

    '##################################################################################
    '           Vor Register springen -> nicht erlaubt!
    '##################################################################################
    Private Sub TabControl_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl.Selecting
        '1. Wenn Pfeilknöpfe in einem Register gedrückt werden -> Sperre
        Dim senderTab As TabControl
        ' Only the tab control wired to this handler raises it, so the cast succeeds.
        senderTab = CType(sender, TabControl)
        ' Choosing the first tab is always allowed and resets TabControlIndex.
        If senderTab.SelectedIndex = 0 Then
            TabControlIndex = 0
        Else
            'Nicht weiter als ein einziges Register als das gerade offene anspringen 
            If senderTab.SelectedIndex > TabControlIndex Then
                ' A jump forward by several tabs becomes a single step. For example, with
                ' TabControlIndex = 1 and a click on tab 4, the counter becomes 2 and the control
                ' is sent to tab 2.
                TabControlIndex = TabControlIndex + 1
                senderTab.SelectedIndex = TabControlIndex
            End If
            ' This is the backward case. From TabControlIndex = 3, a click on tab 1 lands on tab
            ' 2. After the forward branch has run, the index already equals the counter, so this
            ' branch does nothing.
            If senderTab.SelectedIndex < TabControlIndex Then
                TabControlIndex = TabControlIndex - 1
                senderTab.SelectedIndex = TabControlIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the Enter code of a tab once per visit, when the tab control shows its page. Mono
    ''' raises TabPage.Enter again while the focus moves inside the page, and the redirect of
    ''' TabControl_Selecting raises SelectedIndexChanged twice for the same page.
    ''' </summary>
    Private BesuchteSeite As TabPage
    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        ' The same page is skipped only while it stays selected. Going to another tab and coming
        ' back runs its Enter code again, because BesuchteSeite has moved on in between.
        If TabControl.SelectedTab Is BesuchteSeite Then Exit Sub
        BesuchteSeite = TabControl.SelectedTab
        If BesuchteSeite Is TabPage_Belastung Then TabPage_Belastung_Enter(sender, e)
        ' On the Biegezug page, ZustandI_Enter runs before Tabpage_Biegezug_Enter. Pages not
        ' listed here, such as the System page, run nothing through this handler.
        If BesuchteSeite Is TabPage_Biegezug Then ZustandI_Enter(sender, e) : Tabpage_Biegezug_Enter(sender, e)
        If BesuchteSeite Is TabPage_Verbinderanordnung Then TabPage_Verbinderanordnung_Enter(sender, e)
        If BesuchteSeite Is TabPage_Brandschutz Then TabPage_Brandschutz_Enter(sender, e)
        If BesuchteSeite Is TabPage_Tragfaehigkeit Then TabPage_Tragfaehigkeit_Enter(sender, e)
        If BesuchteSeite Is TabPage_Gebrauchstauglichkeit Then TabPage_Gebrauchstauglichkeit_Enter(sender, e)
        If BesuchteSeite Is TabPage_Stahlbeton Then TabPage_Stahlbeton_Enter(sender, e)
    End Sub

    ''' <summary>
    ''' All System tab inputs are copied into HbvTraeger here. Lengths entered in m are multiplied
    ''' by 1000 and those entered in cm by 10, giving millimetres throughout.
    ''' </summary>
    Private Sub TabPage_System_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_System.Leave
        'Lagerpositon und Innenlager Exist zwingend einzulesen!
        HbvTraeger.InnenLager1.Lager_Existiert = CheckBox_System_Innenlager1.Checked
        HbvTraeger.InnenLager2.Lager_Existiert = CheckBox_System_Innenlager2.Checked

        If CheckBox_System_Innenlager1.Checked = True Then
            ' If the position isn't numeric, only a message with style 64 (an information icon) is
            ' shown, and LagerPosition keeps its old value at this point.
            If IsNumeric(Tbx_System_Innenlager1.Text) Then
                HbvTraeger.InnenLager1.LagerPosition = CDbl(Tbx_System_Innenlager1.Text) * 1000
            Else
                MsgBox(Sprache.EM_NotNumeric, 64)
            End If
        Else
            HbvTraeger.InnenLager1.Lager_Existiert = False
        End If

        If CheckBox_System_Innenlager2.Checked = True Then
            If IsNumeric(Tbx_System_Innenlager2.Text) Then
                HbvTraeger.InnenLager2.LagerPosition = CDbl(Tbx_System_Innenlager2.Text) * 1000
            Else
                MsgBox(Sprache.EM_NotNumeric, 64)
            End If
        Else
            HbvTraeger.InnenLager2.Lager_Existiert = False
        End If

        ' Any inner support makes the beam a continuous one and enables every control on the
        ' Biegezug tab. With no inner support, all of those controls are disabled and the
        ' single-span hint is shown instead.
        If CheckBox_System_Innenlager1.Checked = True Or CheckBox_System_Innenlager2.Checked = True Then
            HbvTraeger.Einfeldtraeger = False
            For Each System_Control As Control In TabPage_Biegezug.Controls
                System_Control.Enabled = True
            Next
            Lbl_Stuetzbereich_HinweisEinfeld.Visible = False
        Else
            HbvTraeger.Einfeldtraeger = True
            For Each System_Control As Control In TabPage_Biegezug.Controls
                System_Control.Enabled = False
            Next
            Lbl_Stuetzbereich_HinweisEinfeld.Text = Sprache.Lbl_Stuetzbereich_HinweisEinfeld
            Lbl_Stuetzbereich_HinweisEinfeld.Visible = True
            Lbl_Stuetzbereich_HinweisEinfeld.Enabled = True
        End If


        ' If the span or the axis spacing is not numeric, the routine stops here. The support and
        ' Biegezug changes above remain applied, but the slab is not rebuilt and the proof flags
        ' are not reset.
        If Not IsNumeric(Tbx_System_Stuetzweite.Text) OrElse Not IsNumeric(Tbx_System_Achsabstand.Text) Then
            MsgBox(Sprache.EM_NotNumeric, 64)
            Exit Sub
        End If
        ' The span is entered in metres. For example, 5.4 gives 5400 mm.
        HbvTraeger.Stuetzweite = CSng(Tbx_System_Stuetzweite.Text) * 1000
        HbvTraeger.Schalungsdicke = ParseDbl(Tbx_System_Schalungsdicke.Text)
        HbvTraeger.Schalungswichte = CDbl(Tbx_System_Schalungswichte.Text)
        HbvTraeger.Holzwichte = ParseDbl(Tbx_System_Holzwichte.Text)
        HbvTraeger.Holzbalken.Balkenhoehe = ParseDbl(Tbx_System_Balkenhoehe.Text) * 10 'umrechnung cm -> mm
        HbvTraeger.Holzbalken.Balkenbreite = ParseDbl(Tbx_System_Balkenbreite.Text) * 10 'umrechnung cm -> mm
        HbvTraeger.BalkenAchsAbstand = CDbl(Tbx_System_Achsabstand.Text) * 1000
        HbvTraeger.InnenLager1.Lager_Existiert = CheckBox_System_Innenlager1.Checked
        HbvTraeger.InnenLager2.Lager_Existiert = CheckBox_System_Innenlager2.Checked
        ' The support positions are read again here, whatever the checkbox states and the checks
        ' at the top found.
        HbvTraeger.InnenLager1.LagerPosition = ParseDbl(Tbx_System_Innenlager1.Text) * 1000 'umrechnung m -> mm
        HbvTraeger.InnenLager2.LagerPosition = ParseDbl(Tbx_System_Innenlager2.Text) * 1000 'umrechnung m -> mm

        'Dippelbaum oder Normalholz
        Select Case RadioBtn_System_Dippelbaum.Checked
            Case True
                ' Both branches take the same material norm and strength class; they differ only
                ' in the Dippelbaum flag and radius.
                HbvTraeger.Holzbalken.MaterialNorm = Cbx_System_Materialnorm.Text
                HbvTraeger.Holzbalken.Festigkeitsklasse = Cbx_System_Festigkeitsklasse.Text
                HbvTraeger.Holzbalken.IsDippelbaum = True
                HbvTraeger.Holzbalken.RadiusDippelbaum = ParseDbl(Tbx_System_Radius.Text) * 10 'umrechnung cm -> mm
                ' As RadioBtn_System_Dippelbaum_CheckedChanged does, the axis spacing follows the beam width.
                HbvTraeger.BalkenAchsAbstand = CInt(HbvTraeger.Holzbalken.Balkenbreite)
                ' The box shows the spacing in metres with two decimals, formatted by the current
                ' culture. For example, a width of 25 cm is 250 mm and shows as 0.25.
                Tbx_System_Achsabstand.Text = (HbvTraeger.Holzbalken.Balkenbreite / 1000).ToString("0.00")
            Case False
                HbvTraeger.Holzbalken.MaterialNorm = Cbx_System_Materialnorm.Text
                HbvTraeger.Holzbalken.Festigkeitsklasse = Cbx_System_Festigkeitsklasse.Text
                HbvTraeger.Holzbalken.IsDippelbaum = False
                HbvTraeger.Holzbalken.RadiusDippelbaum = 0
        End Select

        '#############################################################################################################################
        '                        Aktualisierung der Nachweisdaten werden ans Ende der Routine gesetzt!
        '#############################################################################################################################

        Dim ci As New Globalization.CultureInfo("")
        ' Numbers in the material tables are parsed with a point as the decimal separator,
        ' whatever the user's regional settings.
        ci.NumberFormat.NumberDecimalSeparator = "."

        ' The localized entry for user-defined materials maps to the fixed table name
        ' "Benutzerwerkstoffe". Every other entry is used directly as a table name. Rows are
        ' chosen by the strength-class combo's SelectedIndex, so that combo's item order must
        ' match the table's row order.
        Dim materialTabelle As String = CType(Cbx_System_Materialnorm.SelectedItem, String)

        If materialTabelle = Sprache.String_Benutzerwerkstoffe Then materialTabelle = "Benutzerwerkstoffe"
        HbvTraeger.Holzbalken.Sigma_Bk = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_m_k"), ci)
        HbvTraeger.Holzbalken.Sigma_t_0_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_t_0_k"), ci)
        HbvTraeger.Holzbalken.Sigma_t_90_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_t_90_k"), ci)
        HbvTraeger.Holzbalken.Sigma_c_0_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_c_0_k"), ci)
        HbvTraeger.Holzbalken.Sigma_c_90_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_c_90_k"), ci)
        HbvTraeger.Holzbalken.Sigma_v_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_v_k"), ci)
        'Achtung Balkenhöhe in [mm]!!!!!!!!!!!!!!!!!!
        HbvTraeger.Holzbalken.kcr = Single.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("kcr"), ci)
        'Berücksichtigung des Balkehöheneinflusses
        If Strings.Left(materialTabelle, 5) = "Kerto" And HbvTraeger.Holzbalken.Balkenhoehe > 300 Then
            'cs_m_d
            HbvTraeger.Holzbalken.Sigma_Bk = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_m_k"), ci) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            'sigma_t_d
            HbvTraeger.Holzbalken.Sigma_t_0_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_t_0_k"), ci) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            ' This branch runs for table names starting with "Kerto" and beam heights over 300 mm.
            ' It scales all six strengths by (300/h)^0.12, but not kcr. For h = 400 mm the factor
            ' is 0.75^0.12 ≈ 0.966, so a tabulated 44 becomes about 42.5.
            HbvTraeger.Holzbalken.Sigma_t_90_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_t_90_k"), ci) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            'sigma_c_d
            HbvTraeger.Holzbalken.Sigma_c_0_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_c_0_k"), ci) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            HbvTraeger.Holzbalken.Sigma_c_90_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_c_90_k"), ci) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
            'tau_d
            HbvTraeger.Holzbalken.Sigma_v_k = Double.Parse(Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("f_v_k"), ci) * (300 / HbvTraeger.Holzbalken.Balkenhoehe) ^ 0.12
        End If

        ' The Material column decides the timber type. "SW", "HW" and "GL" map directly; any other
        ' text, or an empty one, falls back to SW.
        Dim MainForm_Holzart As String = Holzwerkstoffe.Tables(materialTabelle).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("Material").ToString
        Select Case MainForm_Holzart
            Case "SW"
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
            Case "HW"
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.HW
            Case "GL"
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.GL
            Case Else
                HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
        End Select
        ' The combo index starts at 0, but the service class counts from 1, so the first item
        ' gives class 1.
        HbvTraeger.Holzbalken.Nutzungsklasse = Cbx_System_Nkl.SelectedIndex + 1

        ' These lines overwrite the values set earlier with CDbl. Any positive formwork thickness
        ' then selects the second entry of the connector-type combo, and a thickness of zero
        ' leaves the current choice unchanged.
        HbvTraeger.Schalungsdicke = CDbl(Tbx_System_Schalungsdicke.Text)
        HbvTraeger.Schalungswichte = CDbl(Tbx_System_Schalungswichte.Text)

        'Kontrolle
        'Wenn Schalung angegeben wurde, auf NAU oderHSK schalten (HSK = Standart)
        If HbvTraeger.Schalungsdicke > 0 Then Cbx_Verbinder_Verbindertyp.SelectedIndex = 1

        '############################################################################################################################################################################
        ' __PLATTE__ initialieren_____________________________Achtung hier in der TabPage_Beton_Leave__________________________
        Dim betonIndex As Integer = Cbx_System_FestigkeitsklasseBeton.SelectedIndex
        '############################################################################################################################################################################
        'StbNorm -> EC2 für SIA setzen für Berechnung Brandschutznachweis
        Select Case Norm
            ' The timber norm fixes the concrete norm and the concrete material-norm combo. Only
            ' EC5 and the Else case use EC2 with combo index 1; DIN, SIA and NTC use index 0.
            Case Enums.Bemessungsnormen.DIN1052_2004
                StbNorm = Enums.StbNormen.DIN1045
                Cbx_System_Beton_Materialnorm.SelectedIndex = 0
            Case Enums.Bemessungsnormen.EC5
                StbNorm = Enums.StbNormen.EC2
                Cbx_System_Beton_Materialnorm.SelectedIndex = 1
            Case Enums.Bemessungsnormen.SIA_265
                StbNorm = Enums.StbNormen.SIA_261
                Cbx_System_Beton_Materialnorm.SelectedIndex = 0
            Case Enums.Bemessungsnormen.NTC_2008
                StbNorm = Enums.StbNormen.NTC_2008
                Cbx_System_Beton_Materialnorm.SelectedIndex = 0
            Case Else
                StbNorm = Enums.StbNormen.EC2
                Cbx_System_Beton_Materialnorm.SelectedIndex = 1
        End Select

        Dim Fkl As Enums.Beton
        ' The concrete class comes from the combo's position. Indices outside 0 to 6, including -1
        ' when nothing is selected, fall back to C20_25.
        Select Case betonIndex
            Case 0
                Fkl = Enums.Beton.C20_25
            Case 1
                Fkl = Enums.Beton.C25_30
            Case 2
                Fkl = Enums.Beton.C30_37
            Case 3
                Fkl = Enums.Beton.C35_45
            Case 4
                Fkl = Enums.Beton.C40_45
            Case 5
                Fkl = Enums.Beton.C45_55
            Case 6
                Fkl = Enums.Beton.C50_60
            Case Else
                Fkl = Enums.Beton.C20_25
        End Select

        'Teilfelder (Feldlängen) bestimmen
        Dim Teilfelder(3) As Double
        ' Entry 0 starts as the whole span in mm. Entries 1 to 3 receive the partial spans between
        ' supports.
        Teilfelder(0) = CDbl(Tbx_System_Stuetzweite.Text) * 1000
        ' With only one inner support, the spans are the support position and the rest of the
        ' beam. For example, an 8000 mm beam with a support at 3000 gives 3000 and 5000.
        If HbvTraeger.InnenLager1.Lager_Existiert And Not HbvTraeger.InnenLager2.Lager_Existiert Then
            'linkes Innenlager definiert
            Teilfelder(1) = HbvTraeger.InnenLager1.LagerPosition 'mm
            Teilfelder(2) = Teilfelder(0) - Teilfelder(1) 'mm
            Teilfelder(3) = 0
        ElseIf HbvTraeger.InnenLager2.Lager_Existiert And Not HbvTraeger.InnenLager1.Lager_Existiert Then
            'rechtes Innenlager definiert
            Teilfelder(1) = HbvTraeger.InnenLager2.LagerPosition 'mm
            Teilfelder(2) = Teilfelder(0) - Teilfelder(1) 'mm
            Teilfelder(3) = 0
        ElseIf HbvTraeger.InnenLager1.Lager_Existiert And HbvTraeger.InnenLager2.Lager_Existiert Then
            'linkes und rechte Innenlager definiert
            Teilfelder(1) = HbvTraeger.InnenLager1.LagerPosition 'mm
            Teilfelder(2) = HbvTraeger.InnenLager2.LagerPosition - HbvTraeger.InnenLager1.LagerPosition 'mm
            ' With both supports, the three spans are left, middle and right. For example,
            ' supports at 3000 and 7000 on a 10000 mm beam give 3000, 4000 and 3000.
            Teilfelder(3) = Teilfelder(0) - HbvTraeger.InnenLager2.LagerPosition
        Else
            ' With no inner support, only the full span remains, so after sorting it ends up in
            ' entry 3 and is passed to the slab.
            Teilfelder(1) = 0
            Teilfelder(2) = 0
            Teilfelder(3) = 0
        End If
        ' After the ascending sort, Teilfelder(3) holds the largest entry, and that entry is
        ' passed to Betonplatte. With inner supports Teilfelder(0), the full span, is cleared
        ' first, so only the partial spans compete. For example, a 10 m span with supports at 3 m
        ' and 7 m gives 0, 3000, 4000, 3000, which sorts to 0, 3000, 3000, 4000.
        If HbvTraeger.InnenLager1.Lager_Existiert Or HbvTraeger.InnenLager2.Lager_Existiert Then Teilfelder(0) = 0
        Array.Sort(Teilfelder)

        ' Slab thickness is entered in cm. For example, 12 gives DEQU = 120 mm.
        Dim DEQU As Double = ParseDbl(Tbx_System_Plattendicke.Text) * 10 'Plattendicke * 10   in cm * 10 = Plattendicke DEQU [mm]

        ' A new Betonplatte replaces the previous one each time the tab is left. It receives the
        ' concrete class, the concrete material data, the concrete norm, the thickness, the axis
        ' spacing and the largest partial span.
        _Platte = New Betonplatte(Fkl, Betonwerkstoffe, StbNorm, DEQU, HbvTraeger.BalkenAchsAbstand, Teilfelder(3))

        'Eigenschaften des Betonquerschnitts
        HbvTraeger.BetonPlatte = _Platte
        ' The new slab takes the bars of the Stahlbeton tab: Mono may paint that tab before its Enter.
        _Platte.Betondeckung = CDbl(Cbx_Stb_Betondeckung.Text)
        _Platte.Stabdurchmesser_laengs = CDbl(Cbx_Stb_StabdurchmesserLaengs.Text)
        ' Bar spacings are entered in cm and stored in mm. Cover and bar diameters are taken as
        ' shown, without conversion.
        _Platte.Stababstand_laengs = ParseDbl(Tbx_Stb_StababstandLaengs.Text) * 10
        _Platte.Stabdurchmesser_quer = CDbl(Cbx_Stb_StabdurchmesserQuer.Text)
        _Platte.Stababstand_quer = ParseDbl(Tbx_Stb_StababstandQuer.Text) * 10
        ' Both drawings are repainted so that they show the new geometry and slab.
        PicBox_System.Invalidate()
        PicBox_SystemQuerschnitt.Invalidate()

        'Syteminformation -> Einfeldtäger oder Durchlaufträger
        If HbvTraeger.InnenLager1.Lager_Existiert = True Or HbvTraeger.InnenLager2.Lager_Existiert = True Then
            ' This flag is the inverse of HbvTraeger.Einfeldtraeger set above.
            Flag_Mehrfeldtraeger = True
        Else
            Flag_Mehrfeldtraeger = False
        End If

        '################ Reset der Nachweisdaten
        Flag_StuetzbewehrungGesetzt = False
        ' Together with the reinforcement flag above, these flags mark earlier support
        ' reinforcement and iteration results as invalid for the changed geometry and materials.
        Flag_IterationDone = False
        Flag_StuetzbewehrungBerechnet = False

        '############## Ende der Aktualisierung der Nachweisdaten
    End Sub
End Class
