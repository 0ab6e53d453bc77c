' Tab-page enter and leave handlers of the main form that move data between the HbvTraeger model
' and the controls for load cases, fire protection, support reinforcement and connector layout.
' Entering the load page rebuilds the load-case grid from HbvTraeger.Lastfaelle, overwrites row 0
' with the freshly computed dead load, and then calls AktualisiereLastfaelle. On the
' bending-tension tab, ZustandI_Enter runs the model calculation and plots the required support
' reinforcement. The Biegezug handlers then turn the As1/As2 text boxes into arrays over
' calculation points 0 to Rechenpunkte and pass them to CurveErfAs before calling
' AktualisiereVerbinder. Hint dialogs appear on entry only while their Flag_Zeige… field is set,
' and ticking "don't show again" clears that field.
Imports System.IO.Path
Imports System.IO.FileInfo
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraPrinting


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form



#Region "Kontrollkarte Belastung"

    ''' <summary>
    ''' Rebuilds DataGridView_Belastung with one row per entry of HbvTraeger.Lastfaelle, so grid row
    ''' i matches list index i. Columns 0–10 hold number, load type, magnitude, position (m), length
    ''' (m), duration class, category text, psi0, psi1, psi2 and origin.
    ''' </summary>
    Private Sub TabPage_Belastung_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        If HbvTraeger.AbspriessungVorhanden Then
            Lbl_Belastung_HinweisMontage.Text = ""

        Else
            Lbl_Belastung_HinweisMontage.Text = Sprache.Lbl_Belastung_HinweisMontage
        End If


        ' Each term is shown separately with three decimals. For example, Plattendicke 120 gives
        ' 25 * 120 / 1000 = 3.000, and Holzwichte 5 with Balkenflaeche 24000 and BalkenAchsAbstand
        ' 800 gives 0.150.
        Lbl_Belastung_Hinweis_LF1.Text = Sprache.Lbl_Belastung_Hinweis_LF1 & " = " _
            & (25 * HbvTraeger.BetonPlatte.Plattendicke / 1000).ToString("0.000") & " + " _
            & (HbvTraeger.Schalungswichte * HbvTraeger.Schalungsdicke / 1000).ToString("0.000") & " + " _
            & (HbvTraeger.Holzwichte / 1000000 * HbvTraeger.Holzbalken.Balkenflaeche / (HbvTraeger.BalkenAchsAbstand / 1000)).ToString("0.000") & " kN/m²"

        ' Norm fixes the combo index: DIN 1052 gives 0, SIA 265 gives 1, EC5 gives 3, and any
        ' other norm gives 2. The user can change the index only in the last case.
        ' Cbx_Belastung_Normauswahl.Text is later used as the table name in Lastbeiwerte, so this
        ' choice decides which coefficient table is read. The EC5 case shows none of the three
        ' shrinkage buttons.
        Select Case Norm
            Case Enums.Bemessungsnormen.DIN1052_2004
                Cbx_Belastung_Normauswahl.SelectedIndex = 0
                Cbx_Belastung_Normauswahl.Enabled = False
                Btn_SchwindmasserklaerungDIN.Visible = True
                Btn_SchwindmasserklaerungEC.Visible = False
                Btn_SchwindmasserklaerungSIA.Visible = False
            Case Enums.Bemessungsnormen.SIA_265
                Cbx_Belastung_Normauswahl.SelectedIndex = 1
                Cbx_Belastung_Normauswahl.Enabled = False
                Btn_SchwindmasserklaerungDIN.Visible = False
                Btn_SchwindmasserklaerungEC.Visible = False
                Btn_SchwindmasserklaerungSIA.Visible = True
            Case Enums.Bemessungsnormen.EC5
                Cbx_Belastung_Normauswahl.SelectedIndex = 3
                Cbx_Belastung_Normauswahl.Enabled = False
                Btn_SchwindmasserklaerungDIN.Visible = False
                Btn_SchwindmasserklaerungEC.Visible = False
                Btn_SchwindmasserklaerungSIA.Visible = False
            Case Else
                Cbx_Belastung_Normauswahl.SelectedIndex = 2
                Cbx_Belastung_Normauswahl.Enabled = True
                Btn_SchwindmasserklaerungDIN.Visible = False
                Btn_SchwindmasserklaerungEC.Visible = True
                Btn_SchwindmasserklaerungSIA.Visible = False

        End Select

        'Lastfälle hinzufügen, falls vollständig gelöscht
        If HbvTraeger.Lastfaelle.Count = 0 Then

            ' Row 0 is written unconditionally further down, so an empty list would leave no row
            ' to write to. A permanent uniform load numbered 1 is therefore recreated, built from
            ' the same three dead-load terms as the label above.
            Dim Eigengewicht As Double
            Dim LF1 As Lastfall
            Eigengewicht = HbvTraeger.Holzwichte / 1000000 * HbvTraeger.Holzbalken.Balkenflaeche / (HbvTraeger.BalkenAchsAbstand / 1000) _
                    + HbvTraeger.Schalungswichte * HbvTraeger.Schalungsdicke / 1000 _
                    + 25 * HbvTraeger.BetonPlatte.Plattendicke / 1000

            LF1 = New Gleichlast(1, Eigengewicht, True, Enums.KLED.staendig, 0, 1, 1, 1, Sprache.String_staendig, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)
            HbvTraeger.Lastfaelle.Add(LF1)
        End If

        Flag_LF_Aktualisierung_unterdruecken = True

        DataGridView_Belastung.Rows.Clear()

        ' Adds all rows in one call, so each index 0 to Count − 1 exists before the loop fills the
        ' cells.
        DataGridView_Belastung.Rows.Add(HbvTraeger.Lastfaelle.Count)


        For i As Integer = 0 To HbvTraeger.Lastfaelle.Count - 1

            DataGridView_Belastung.Rows(i).Cells(0).Value = HbvTraeger.Lastfaelle(i).LastfallNummer
            ' Columns a load type does not use are blanked, locked and painted BurlyWood. A
            ' uniform load has no position or length, a point load has no length, and a block load
            ' keeps both editable. Positions and lengths are stored in mm and shown in m, so a
            ' Position of 2500 appears as "2.500".
            Select Case HbvTraeger.Lastfaelle.Item(i).Lastart

                Case Enums.Lastart.Gleichlast
                    DataGridView_Belastung.Rows(i).Cells(1).Value = Sprache.String_Gleichlast
                    DataGridView_Belastung.Rows(i).Cells(2).Value = HbvTraeger.Lastfaelle(i).BetragInkN.ToString("0.00")
                    DataGridView_Belastung.Rows(i).Cells(3).Value = ""
                    DataGridView_Belastung.Rows(i).Cells(3).ReadOnly = True
                    DataGridView_Belastung.Rows(i).Cells(3).Style.BackColor = Color.BurlyWood
                    DataGridView_Belastung.Rows(i).Cells(4).Value = ""
                    DataGridView_Belastung.Rows(i).Cells(4).ReadOnly = True
                    DataGridView_Belastung.Rows(i).Cells(4).Style.BackColor = Color.BurlyWood

                Case Enums.Lastart.Einzellast
                    DataGridView_Belastung.Rows(i).Cells(1).Value = Sprache.String_Einzellast
                    DataGridView_Belastung.Rows(i).Cells(2).Value = HbvTraeger.Lastfaelle(i).BetragInkN.ToString("0.00")
                    DataGridView_Belastung.Rows(i).Cells(3).Value = (HbvTraeger.Lastfaelle(i).Position / 1000).ToString("0.000")
                    DataGridView_Belastung.Rows(i).Cells(4).Value = ""
                    DataGridView_Belastung.Rows(i).Cells(4).ReadOnly = True
                    DataGridView_Belastung.Rows(i).Cells(4).Style.BackColor = Color.BurlyWood

                Case Enums.Lastart.Blocklast
                    DataGridView_Belastung.Rows(i).Cells(1).Value = Sprache.String_Blocklast
                    DataGridView_Belastung.Rows(i).Cells(2).Value = HbvTraeger.Lastfaelle(i).BetragInkN.ToString("0.00")
                    DataGridView_Belastung.Rows(i).Cells(3).Value = (HbvTraeger.Lastfaelle(i).Position / 1000).ToString("0.000")
                    DataGridView_Belastung.Rows(i).Cells(4).Value = (HbvTraeger.Lastfaelle(i).Laenge / 1000).ToString("0.000")

            End Select

            ' Duration labels follow the KLED value. Under SIA 265 only 0 and 2 get a label, and
            ' any other value leaves the freshly added cell empty. Other norms map 0–3 to
            ' staendig, lang, mittel and kurz, and any other value to sehr kurz.
            Select Case Norm
                Case Enums.Bemessungsnormen.SIA_265
                    Select Case Me.HbvTraeger.Lastfaelle(i).KLED
                        Case 0
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_StaendigeLast
                        Case 2
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_VeraenderlicheLast
                    End Select
                Case Else
                    Select Case Me.HbvTraeger.Lastfaelle(i).KLED
                        Case 0
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_staendig
                        Case 1
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_lang
                        Case 2
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_mittel
                        Case 3
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_kurz
                        Case Else
                            DataGridView_Belastung.Rows(i).Cells(5).Value = Sprache.String_sehr_kurz
                    End Select
            End Select

            ' Lastkategorie serves as a row index into the coefficient table named after the combo
            ' text. The cell shows column 0, a dash, and the column named after the current
            ' language. The psi values in columns 7–9 come from the load case itself, not from
            ' this table.
            Dim j As Integer = Me.HbvTraeger.Lastfaelle(i).Lastkategorie
            DataGridView_Belastung.Rows(i).Cells(6).Value = Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.Text).Rows(j).Item(0).ToString _
                                   & " - " & Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.Text).Rows(j).Item(Sprache.Sprache).ToString
            DataGridView_Belastung.Rows(i).Cells(7).Value = HbvTraeger.Lastfaelle(i).psi0
            DataGridView_Belastung.Rows(i).Cells(8).Value = HbvTraeger.Lastfaelle(i).psi1
            DataGridView_Belastung.Rows(i).Cells(9).Value = HbvTraeger.Lastfaelle(i).psi2
            DataGridView_Belastung.Rows(i).Cells(10).Value = HbvTraeger.Lastfaelle(i).Herkunft

        Next i

        ' Row 0 is now overwritten whatever Lastfaelle(0) holds, so the grid always shows the dead
        ' load computed from the current timber, formwork and slab data. Example: Plattendicke 120
        ' gives 3.000, a timber term of 0.150 is added, and Schalungswichte 5 with Schalungsdicke
        ' 24 adds 0.120, so the cell shows "3.27". Unlike other rows, the magnitude cell in row 0
        ' is locked.
        Dim Eigengewicht1 As Double

        Eigengewicht1 = HbvTraeger.Holzwichte / 1000000 * HbvTraeger.Holzbalken.Balkenflaeche / (HbvTraeger.BalkenAchsAbstand / 1000) _
                    + HbvTraeger.Schalungswichte * HbvTraeger.Schalungsdicke / 1000 _
                    + 25 * HbvTraeger.BetonPlatte.Plattendicke / 1000


        DataGridView_Belastung.Rows(0).Cells(1).Value = Sprache.String_Gleichlast
        DataGridView_Belastung.Rows(0).Cells(2).Value = Eigengewicht1.ToString("0.00")
        DataGridView_Belastung.Rows(0).Cells(2).ReadOnly = True
        DataGridView_Belastung.Rows(0).Cells(2).Style.BackColor = Color.BurlyWood
        DataGridView_Belastung.Rows(0).Cells(3).Value = ""
        DataGridView_Belastung.Rows(0).Cells(3).ReadOnly = True


        DataGridView_Belastung.Rows(0).Cells(3).Style.BackColor = Color.BurlyWood
        DataGridView_Belastung.Rows(0).Cells(4).Value = ""
        DataGridView_Belastung.Rows(0).Cells(4).ReadOnly = True
        DataGridView_Belastung.Rows(0).Cells(4).Style.BackColor = Color.BurlyWood

        Select Case Norm
            Case Enums.Bemessungsnormen.SIA_265
                DataGridView_Belastung.Rows(0).Cells(5).Value = Sprache.String_StaendigeLast
            Case Else
                DataGridView_Belastung.Rows(0).Cells(5).Value = Sprache.String_staendig
        End Select

        ' Row 0 always takes category row 0 of the selected table, and its psi values are fixed at
        ' 1.0 regardless of what the load case stores.
        DataGridView_Belastung.Rows(0).Cells(6).Value = Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.Text).Rows(0).Item(0).ToString _
                                      & " - " & Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.Text).Rows(0).Item(Sprache.Sprache).ToString
        DataGridView_Belastung.Rows(0).Cells(7).Value = 1.0
        DataGridView_Belastung.Rows(0).Cells(8).Value = 1.0
        DataGridView_Belastung.Rows(0).Cells(9).Value = 1.0
        DataGridView_Belastung.Rows(0).Cells(10).Value = Sprache.String_Eigengewicht

        ' The flag is lowered only after every cell is written, so AktualisiereLastfaelle below
        ' runs on the completed grid, including the overwritten row 0.
        Flag_LF_Aktualisierung_unterdruecken = False

        Call AktualisiereLastfaelle()

        'verhindert das Flackern des Bildschirms
        PicBox_Belastung.Refresh()
    End Sub

    ''' <summary>
    ''' Leaving the tab calls AktualisiereLastfaelle again, so it also runs after edits the user
    ''' made on this page, not only on entry.
    ''' </summary>
    Private Sub TabPage_Belastung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Belastung.Leave
        Call AktualisiereLastfaelle()

        'verhindert das Flackern des Bildschirms
        PicBox_Belastung.Refresh()

    End Sub

#End Region


#Region "Brandschutz"

    ''' <summary>
    ''' The hint dialog is modal and is shown on each entry while Flag_ZeigeBrandschutzHinweisDlg is
    ''' set. Afterwards the flag becomes the negation of the "don't show again" checkbox. A form
    ''' shown with ShowDialog is not disposed when it closes, hence the explicit Dispose.
    ''' </summary>
    Private Sub TabPage_Brandschutz_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        If Flag_ZeigeBrandschutzHinweisDlg Then
            Dim frm_hinweisBrandschutz As New BradaVan.Hbv.Frm_HinweisBrandschutz
            frm_hinweisBrandschutz.StartPosition = FormStartPosition.CenterScreen
            frm_hinweisBrandschutz.Lbl_HinweisBrandschutz.Text = Sprache.HinweisBrandschutz
            frm_hinweisBrandschutz.CheckBox_DontShowAgain.Text = Sprache.CheckBox_DontShowAgain
            frm_hinweisBrandschutz.ShowDialog()
            If Flag_ZeigeBrandschutzHinweisDlg Then
                Flag_ZeigeBrandschutzHinweisDlg = Not frm_hinweisBrandschutz.CheckBox_DontShowAgain.Checked
            Else
                Flag_ZeigeBrandschutzHinweisDlg = Not frm_hinweisBrandschutz.CheckBox_DontShowAgain.Checked
            End If
            frm_hinweisBrandschutz.Dispose()
        End If

        Cbx_BS_Dauer.Refresh()
        ' Feuerwiderstand is shown without decimals, so 60.0 becomes "60", before
        ' Brandschutznachweis runs.
        Cbx_BS_Dauer.Text = HbvTraeger.Feuerwiderstand.ToString("0")


        Call Brandschutznachweis()

    End Sub

#End Region

#Region "Kontrollkarte Verbinderauswahl"

    ''' <summary>
    ''' Runs with Tabpage_Biegezug_Enter, before it, when the tab control shows TabPage_Biegezug
    ''' (TabControl_SelectedIndexChanged), so both run on the same tab entry.
    ''' </summary>
    Private Sub ZustandI_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        'Berechnung im ZustandI
        HbvTraeger.Berechnung()
        ' The tracker receives the span and the point count, so its positions line up with the
        ' arrays indexed 0 to Rechenpunkte that the Biegezug handlers fill.
        Tracker_Stuetzbewehrung.TraegerStuetzweite = HbvTraeger.Stuetzweite
        Tracker_Stuetzbewehrung.Rechenpunkte = Rechenpunkte

        ' Clearing first keeps repeated entries from piling up rows. After this the table holds
        ' exactly these two REI rows.
        DGV_BrandschutzStb.Rows.Clear()
        DGV_BrandschutzStb.Rows.Add("REI 30", "60", "10")
        DGV_BrandschutzStb.Rows.Add("REI 60", "80", "20")

        ' The support-reinforcement inputs are editable only when at least one inner support
        ' exists. Or evaluates both operands.
        If HbvTraeger.InnenLager1.Lager_Existiert Or HbvTraeger.InnenLager2.Lager_Existiert Then
            GrpBox_Bewehrung_Biegezugbereich.Enabled = True
        Else
            GrpBox_Bewehrung_Biegezugbereich.Enabled = False

        End If
        ' For a single-span beam the required-reinforcement curve is hidden. Otherwise
        ' CalStuetzeBewehrung_ZustandI fills BetonPlatte.ErfStuetzBew, which is plotted over the
        ' span with UnitFactor 100. CalcTurningPoints comes after Curve is assigned so it works on
        ' the new data, and the repaint comes last.
        If HbvTraeger.Einfeldtraeger Then
            CurveErfAs.PicBoxCurve.Visible = False
        Else
            CurveErfAs.PicBoxCurve.Visible = True
            Call CalStuetzeBewehrung_ZustandI()
            CurveErfAs.CurveRange = HbvTraeger.Stuetzweite
            CurveErfAs.UnitFactor = 100
            CurveErfAs.Curve = HbvTraeger.BetonPlatte.ErfStuetzBew
            CurveErfAs.CalcTurningPoints()
            CurveErfAs.PicBoxCurve.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the provided support reinforcement from the text boxes, but only once
    ''' FlagInitialized is set. AktualisiereVerbinder runs at the end whether or not the flag is
    ''' set, unless a non-numeric field ended the method early.
    ''' </summary>
    Private Sub Tabpage_Biegezug_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        If FlagInitialized Then

            Dim As1 As Single
            Dim As1Bis As Integer
            Dim As1Von As Integer
            Dim As2 As Single
            Dim As2Bis As Integer
            Dim As2Von As Integer
            Dim punktAbstand As Double
            Dim k As Integer
            Dim j As Integer
            ' Point spacing in mm. Positions entered in m become point indices via x * 1000 /
            ' punktAbstand, rounded by CInt, which rounds halves to even. Example: span 6000 with
            ' Rechenpunkte 100 gives a spacing of 60, so 1.5 m maps to index 25.
            punktAbstand = HbvTraeger.Stuetzweite / Rechenpunkte

            ' All three arrays are reset over indices 0 to Rechenpunkte, so each must hold at
            ' least Rechenpunkte + 1 elements. Points not covered by either range below stay at
            ' zero.
            For k = 0 To Rechenpunkte
                HbvTraeger.BetonPlatte.VorhStuetzBew(k) = 0
                HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(k) = 0
                HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(k) = 0
            Next


            ' Any non-numeric field, zs1 included, aborts with a message. At that point the arrays
            ' are already zeroed, Deckungslinie is not reassigned, and Flag_StuetzbewehrungGesetzt is
            ' left unchanged.
            If IsNumeric(Tbx_Stuetzbewehrung_As1.Text) AndAlso IsNumeric(Tbx_zs1.Text) Then
                As1 = Max(0, CSng(Tbx_Stuetzbewehrung_As1.Text))
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As2.Text) Then
                As2 = Max(0, CSng(Tbx_Stuetzbewehrung_As1.Text))
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If


            If IsNumeric(Tbx_Stuetzbewehrung_As1von.Text) Then
                As1Von = CInt(CDbl(Tbx_Stuetzbewehrung_As1von.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As1bis.Text) Then
                As1Bis = CInt(CDbl(Tbx_Stuetzbewehrung_As1bis.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As2von.Text) Then
                As2Von = CInt(CDbl(Tbx_Stuetzbewehrung_As2von.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As2bis.Text) Then
                As2Bis = CInt(CDbl(Tbx_Stuetzbewehrung_As2bis.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If


            ' Only the lower end of each Von and the upper end of each Bis are clamped. If Von
            ' ends up greater than Bis, the loop for that range does not run.
            If As1Von < 0 Then As1Von = 0
            If As1Bis > Rechenpunkte Then As1Bis = Rechenpunkte
            If As2Von < 0 Then As2Von = 0
            If As2Bis > Rechenpunkte Then As2Bis = Rechenpunkte

            ' A point takes As × 100 only where that exceeds the value already stored, so where
            ' the As1 and As2 ranges overlap the larger one wins, along with its zs and static
            ' height. Example: As1 5 over indices 0–40 and As2 8 over 30–60 leave 500 at 0–29 and
            ' 800 at 30–60. Static height is half the slab thickness plus zs1, so Plattendicke 120
            ' with zs1 40 gives 100.
            For j = As1Von To As1Bis
                If HbvTraeger.BetonPlatte.VorhStuetzBew(j) < CSng(Tbx_Stuetzbewehrung_As1.Text) * 100 Then
                    HbvTraeger.BetonPlatte.VorhStuetzBew(j) = CSng(Tbx_Stuetzbewehrung_As1.Text) * 100
                    HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(j) = CSng(Tbx_zs1.Text)
                    HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(j) = (HbvTraeger.BetonPlatte.Plattendicke / 2) + CSng(Tbx_zs1.Text)
                End If
            Next

            ' The second range also takes its zs and static height from Tbx_zs1.
            For j = As2Von To As2Bis
                If HbvTraeger.BetonPlatte.VorhStuetzBew(j) < CSng(Tbx_Stuetzbewehrung_As2.Text) * 100 Then
                    HbvTraeger.BetonPlatte.VorhStuetzBew(j) = CSng(Tbx_Stuetzbewehrung_As2.Text) * 100
                    HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(j) = CSng(Tbx_zs1.Text)
                    HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(j) = (HbvTraeger.BetonPlatte.Plattendicke / 2) + CSng(Tbx_zs1.Text)
                End If
            Next

            ' The curve's cover line is set from the filled array and redrawn.
            ' Flag_StuetzbewehrungGesetzt is raised only after a full pass in which every field
            ' parsed.
            CurveErfAs.Deckungslinie = HbvTraeger.BetonPlatte.VorhStuetzBew
            CurveErfAs.Refresh()

            Flag_StuetzbewehrungGesetzt = True
        End If


        AktualisiereVerbinder()


    End Sub
    ''' <summary>
    ''' Same parsing and range logic as Tabpage_Biegezug_Enter, with one difference: the arrays are
    ''' not zeroed first. A point therefore keeps any earlier value unless the current As1 or As2
    ''' range covers it with a larger one.
    ''' </summary>
    Private Sub TabPage_Biegezug_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Biegezug.Leave


        If FlagInitialized Then

            Dim As1 As Single
            Dim As1Bis As Integer
            Dim As1Von As Integer
            Dim As2 As Single
            Dim As2Bis As Integer
            Dim As2Von As Integer
            Dim punktAbstand As Double
            Dim j As Integer
            Dim k As Integer
            punktAbstand = HbvTraeger.Stuetzweite / Rechenpunkte

            If IsNumeric(Tbx_Stuetzbewehrung_As1.Text) AndAlso IsNumeric(Tbx_zs1.Text) Then
                As1 = Max(0, CSng(Tbx_Stuetzbewehrung_As1.Text))
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As2.Text) Then
                As2 = Max(0, CSng(Tbx_Stuetzbewehrung_As1.Text))
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If


            If IsNumeric(Tbx_Stuetzbewehrung_As1von.Text) Then
                As1Von = CInt(CDbl(Tbx_Stuetzbewehrung_As1von.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As1bis.Text) Then
                As1Bis = CInt(CDbl(Tbx_Stuetzbewehrung_As1bis.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As2von.Text) Then
                As2Von = CInt(CDbl(Tbx_Stuetzbewehrung_As2von.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If

            If IsNumeric(Tbx_Stuetzbewehrung_As2bis.Text) Then
                As2Bis = CInt(CDbl(Tbx_Stuetzbewehrung_As2bis.Text) * 1000 / punktAbstand)
            Else
                MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
                Exit Sub
            End If


            If As1Von < 0 Then As1Von = 0
            If As1Bis > Rechenpunkte Then As1Bis = Rechenpunkte
            If As2Von < 0 Then As2Von = 0
            If As2Bis > Rechenpunkte Then As2Bis = Rechenpunkte


            For j = As1Von To As1Bis
                If HbvTraeger.BetonPlatte.VorhStuetzBew(j) < CSng(Tbx_Stuetzbewehrung_As1.Text) * 100 Then
                    HbvTraeger.BetonPlatte.VorhStuetzBew(j) = CSng(Tbx_Stuetzbewehrung_As1.Text) * 100
                    HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(j) = CSng(Tbx_zs1.Text)
                    HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(j) = (HbvTraeger.BetonPlatte.Plattendicke / 2) + CSng(Tbx_zs1.Text)
                End If
            Next

            For k = As2Von To As2Bis
                If HbvTraeger.BetonPlatte.VorhStuetzBew(k) < CSng(Tbx_Stuetzbewehrung_As2.Text) * 100 Then
                    HbvTraeger.BetonPlatte.VorhStuetzBew(k) = CSng(Tbx_Stuetzbewehrung_As2.Text) * 100
                    HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(k) = CSng(Tbx_zs1.Text)
                    HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(k) = (HbvTraeger.BetonPlatte.Plattendicke / 2) + CSng(Tbx_zs1.Text)
                End If
            Next

            CurveErfAs.Deckungslinie = HbvTraeger.BetonPlatte.VorhStuetzBew
            CurveErfAs.Refresh()

            Flag_StuetzbewehrungGesetzt = True
        End If

        AktualisiereVerbinder()
    End Sub


    ''' <summary>
    ''' Calls the ValueChanged handler directly with a fresh EventArgs, so its effects apply on
    ''' every entry and not only when the value actually changes.
    ''' </summary>
    Private Sub TabPage_Verbinderanordnung_Enter(ByVal sender As Object, ByVal e As System.EventArgs)


        NumUp01_ValueChanged(NumUp01, New System.EventArgs) 'nötig für Elemente bei Dippelbaum


        ' Same modal hint pattern as the fire-protection page, controlled by its own flag. Ticking
        ' the checkbox stops the dialog on later entries.
        If Flag_ZeigeVerbinderOptiDlg Then
            Dim frm_hinweisVerbinderOpti As New BradaVan.Hbv.Frm_HinweisVerbinderOpti
            frm_hinweisVerbinderOpti.StartPosition = FormStartPosition.CenterScreen
            frm_hinweisVerbinderOpti.Lbl_Hinweis.Text = Sprache.HinweisVerbOpti
            frm_hinweisVerbinderOpti.CheckBox_DontShowAgain.Text = Sprache.CheckBox_DontShowAgain
            frm_hinweisVerbinderOpti.ShowDialog()
            If Flag_ZeigeVerbinderOptiDlg Then
                Flag_ZeigeVerbinderOptiDlg = Not frm_hinweisVerbinderOpti.CheckBox_DontShowAgain.Checked
            Else
                Flag_ZeigeVerbinderOptiDlg = Not frm_hinweisVerbinderOpti.CheckBox_DontShowAgain.Checked
            End If
            frm_hinweisVerbinderOpti.Dispose()
        End If


        ' When Flag_Mehrfeldtraeger is set, the iteration button is enabled. Until
        ' Flag_IterationDone is set, the icon shows image 1 and the shear-cover box is yellow;
        ' after that it shows image 0 with a white box. Otherwise the icon is hidden, the button
        ' disabled and the box white.
        If Flag_Mehrfeldtraeger Then

            Verbinderanordnung_PicBox_Iteration.Visible = True

            Btn_Verbinderanordnung_Berechnung.Enabled = True

            If Flag_IterationDone = False Then
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                PicBox_Schubdeckung.BackColor = Color.Yellow

            Else
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(0)
                PicBox_Schubdeckung.BackColor = Color.White

            End If

        Else
            Verbinderanordnung_PicBox_Iteration.Visible = False
            Btn_Verbinderanordnung_Berechnung.Enabled = False
            PicBox_Schubdeckung.BackColor = Color.White
        End If


        ' A Dippelbaum beam allows exactly one connector row. The combo is reduced to the single
        ' item "1" and locked, and Verbinderreihen is set on the model directly as well.
        If HbvTraeger.Holzbalken.IsDippelbaum Then
            Cbx_Verbinder_Reihenanzahl.Items.Clear()
            Cbx_Verbinder_Reihenanzahl.Items.Add("1")
            Cbx_Verbinder_Reihenanzahl.Text = "1"
            HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen = 1
            Cbx_Verbinder_Reihenanzahl.Enabled = False
        Else
            Cbx_Verbinder_Reihenanzahl.Enabled = True
        End If

        ' A formwork thickness above 28 forces connector type index 1 and locks the choice. At 28
        ' or below the user may choose.
        If HbvTraeger.Schalungsdicke <= 28 Then
            Cbx_Verbinder_Verbindertyp.Enabled = True
        Else
            Cbx_Verbinder_Verbindertyp.SelectedIndex = 1
            Cbx_Verbinder_Verbindertyp.Enabled = False
        End If

        ' RefreshHBV runs last, after the row count and connector type above have been fixed.
        RefreshHBV()

    End Sub

#End Region

End Class
