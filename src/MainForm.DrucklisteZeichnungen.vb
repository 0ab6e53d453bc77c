' Event handlers on the main form do three things: collect result graphics into two print lists,
' forward check box and radio button states into the shared HbvTraeger model, and repaint the
' drawings. The click handlers build PrintingImage objects from the result curves, caption them
' and add them to PrintElementeGZT or PrintElementeGGT, with a matching text entry in the list
' views. The state handlers write the model first and then call Refresh, so the Paint handlers
' read the updated model. Each Paint handler draws the same model twice with one drawer: once at
' picture-box size for the screen, and once into a page-width print_ bitmap that stays in a form
' field after the handler returns.
Imports System.Math
Imports System.Convert
Imports System.Drawing.Printing

Partial Public Class MainForm

#Region "NachweisAblaufen"

    ''' <summary>
    ''' Adds one list-view line and five graphics to the GZT print list on every click. The list
    ''' view and PrintElementeGZT therefore do not advance one-to-one.
    ''' </summary>
    Private Sub Btn_Tragfaehigkeit_InDruckliste_Click(sender As Object, e As EventArgs) Handles Btn_Tragfaehigkeit_InDruckliste.Click
        Dim NamePunkt As String = Sprache.String_Bemessungswerte_der
        Dim LFKName As String = Lbl_Tragfaehigkeit_maxLFK_Moment.Text
        Dim NameZeitpunkt As String
        ' Any state other than t0 being checked, including neither radio being checked, yields the
        ' " t=oo " label.
        If (RadioButton_Tragfaehigkeit_t0.Checked = True) Then
            NameZeitpunkt = " t=0 "
        Else : NameZeitpunkt = " t=oo "
        End If
        ListViewPrintGZT.Items.Add(Sprache.String_Ergebnisse_für + " " + LFKName + NameZeitpunkt)
        ' NewElement is reused for all five graphics. Each instance is added to the list before
        ' the variable is reassigned, so every list entry keeps its own object.
        Dim NewElement As PrintingImage = New PrintingImage(CurveNormBet.CreatePrintGraphic(New Size(120, 50)))
        ' Captions are two lines. With LFKName "LK 3" at t=0, the result is "<Bemessungswerte der>
        ' <Gurtkräfte> (LK 3)", then a newline, then "<zum Zeitpunkt> t=0  [kN]". The double space
        ' appears because NameZeitpunkt already ends in a space.
        NewElement.Hint = NamePunkt + " " + Sprache.String_Gurtkräfte + " (" + LFKName + ")" + vbNewLine +
                          Sprache.String_zum_Zeitpunkt + NameZeitpunkt + " " + "[kN]"
        PrintElementeGZT.Add(NewElement)

        NewElement = New PrintingImage(CurveMomentBet.CreatePrintGraphic(New Size(120, 50)))
        NewElement.Hint = NamePunkt + " " + Sprache.String_Biegemomente_im_Beton + " (" + LFKName + ")" + vbNewLine +
                          Sprache.String_zum_Zeitpunkt + NameZeitpunkt + " " + "[kNm]"
        PrintElementeGZT.Add(NewElement)

        NewElement = New PrintingImage(CurveMomentHolz.CreatePrintGraphic(New Size(120, 50)))
        NewElement.Hint = NamePunkt + " " + Sprache.String_Biegemomente_im_Holz + " (" + LFKName + ")" + vbNewLine +
                          Sprache.String_zum_Zeitpunkt + NameZeitpunkt + " " + "[kNm]"
        PrintElementeGZT.Add(NewElement)

        NewElement = New PrintingImage(CurveQuerkraftHolz.CreatePrintGraphic(New Size(120, 50)))
        NewElement.Hint = NamePunkt + " " + Sprache.String_Querkräfte_im_Holz + " (" + LFKName + ")" + vbNewLine +
                          Sprache.String_zum_Zeitpunkt + NameZeitpunkt + " " + "[kN]"
        PrintElementeGZT.Add(NewElement)

        ' The stiffness graphic is requested square (100, 100), while the four internal-force
        ' curves above use (120, 50).
        NewElement = New PrintingImage(CurveBiegesteifigkeitBeton.CreatePrintGraphic(New Size(100, 100)))
        NewElement.Hint = NamePunkt + " " + Sprache.String_BiegesteifigkeitBeton + " (" + LFKName + ")" + vbNewLine +
                          Sprache.String_zum_Zeitpunkt + NameZeitpunkt + " " + "[Nmm²]"
        PrintElementeGZT.Add(NewElement)
    End Sub

    ''' <summary>
    ''' For serviceability, each click adds exactly one list line and one deflection graphic. Both
    ''' are labelled with the text of the currently selected deflection component.
    ''' </summary>
    Private Sub Btn_ErgebnisseGebrauchstauglichkeitUebernehmen_Click(sender As Object, e As EventArgs) Handles Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Click
        Dim LFKName As String
        LFKName = CStr(ComboBox_Durchbiegungsanteile.SelectedItem)
        ListViewPrintGGT.Items.Add(LFKName)

        Dim NewElement As New PrintingImage(Durchbiegung.CreatePrintGraphic(New Size(120, 60)))
        ' The caption is just the selected item plus the unit. For example, "Gesamt" becomes
        ' "Gesamt [mm]".
        NewElement.Hint = LFKName + " " + "[mm]"
        PrintElementeGGT.Add(NewElement)
    End Sub

    ''' <summary>
    ''' Clears the visible list and the element collection together, so no hidden elements remain to
    ''' be printed after the list looks empty.
    ''' </summary>
    Private Sub Btn_RemovePrintElementsGZT_Click(sender As Object, e As EventArgs) Handles Btn_RemovePrintElementsGZT.Click
        ListViewPrintGZT.Items.Clear()
        PrintElementeGZT.Clear()
    End Sub

    ''' <summary>
    ''' Serviceability counterpart of the clear above; it resets both GGT collections in one step.
    ''' </summary>
    Private Sub Btn_RemovePrintElementsGGT_Click(sender As Object, e As EventArgs) Handles Btn_RemovePrintElementsGGT.Click
        ListViewPrintGGT.Items.Clear()
        PrintElementeGGT.Clear()
    End Sub

    ''' <summary>
    ''' Opens the PDF through the shell's file association. Any exception, such as a missing file or
    ''' no registered viewer, is caught and shown as the localized load-failure message instead of
    ''' propagating.
    ''' </summary>
    Private Sub Btn_SchwindmasserklaerungDIN_Click(sender As Object, e As EventArgs) Handles Btn_SchwindmasserklaerungDIN.Click
        Try
            ' The path is built by plain concatenation, so UserData_Dir must not end with a
            ' backslash or the path gets a doubled separator.
            System.Diagnostics.Process.Start(UserData_Dir + "\doc\Schwinddehnung_DIN.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Btn_SchwindmasserklaerungEC_Click(sender As Object, e As EventArgs) Handles Btn_SchwindmasserklaerungEC.Click
        Try
            System.Diagnostics.Process.Start(UserData_Dir + "\doc\Schwinddehnung_EC.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Btn_SchwindmasserklaerungSIA_Click(sender As Object, e As EventArgs) Handles Btn_SchwindmasserklaerungSIA.Click
        Try
            System.Diagnostics.Process.Start(UserData_Dir + "\doc\Schwinddehnung_SIA.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' The flag is copied from the radio state on both transitions, because CheckedChanged also
    ''' fires when the radio is unchecked. The longitudinal-section repaint then reads the new
    ''' value.
    ''' </summary>
    Private Sub RadioBtn_System_BalkenAbgespriesst_CheckedChanged(sender As Object, e As EventArgs) Handles RadioBtn_System_BalkenAbgespriesst.CheckedChanged
        HbvTraeger.AbspriessungVorhanden = RadioBtn_System_BalkenAbgespriesst.Checked
        PicBox_System.Refresh()
    End Sub

    ''' <summary>
    ''' The cast of sender is valid because this handler is wired only to a CheckBox.
    ''' </summary>
    Private Sub CheckBox_System_Innenlager1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_System_Innenlager1.CheckedChanged
        Dim chb As CheckBox
        chb = sender
        Tbx_System_Innenlager1.Enabled = chb.Checked
        ' On unchecking, the position text is reset to "0" before the model flag is cleared, so
        ' the disabled box never shows a stale position.
        If chb.Checked = False Then
            Tbx_System_Innenlager1.Text = "0"
        End If
        HbvTraeger.InnenLager1.Lager_Existiert = chb.Checked
        PicBox_System.Refresh()
    End Sub

    Private Sub CheckBox_System_Innenlager2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_System_Innenlager2.CheckedChanged
        Dim chb As CheckBox
        chb = sender

        Tbx_System_Innenlager2.Enabled = chb.Checked
        If chb.Checked = False Then
            Tbx_System_Innenlager2.Text = "0"
        End If
        HbvTraeger.InnenLager2.Lager_Existiert = chb.Checked
        PicBox_System.Refresh()
    End Sub

    ''' <summary>
    ''' This handler runs on both check and uncheck. The Else branch therefore restores the
    ''' ordinary-beam defaults whenever another system radio takes the check.
    ''' </summary>
    Private Sub RadioBtn_System_Dippelbaum_CheckedChanged(sender As Object, e As EventArgs) Handles RadioBtn_System_Dippelbaum.CheckedChanged
        Dim rbn As RadioButton
        rbn = sender
        PicBox_System_DippelbaumNummer.Visible = rbn.Checked
        PicBox_System_Dippelbaum.Visible = rbn.Checked
        Tbx_System_Radius.Enabled = rbn.Checked
        Lbl_System_Radius.Enabled = rbn.Checked
        Lbl_System_DippelRadiusEinheit.Enabled = rbn.Checked
        If rbn.Checked Then
            ' With the Dippelbaum layout, the axis spacing is forced to the beam width and the
            ' formwork is removed. The spacing box is disabled because it no longer carries
            ' independent input.
            HbvTraeger.Holzbalken.IsDippelbaum = True
            ' The width is stored with CInt, which uses banker's rounding. The box shows the width
            ' divided by 1000: a width of 180 gives spacing 180 and the text "0.18".
            HbvTraeger.BalkenAchsAbstand = CInt(HbvTraeger.Holzbalken.Balkenbreite)
            Tbx_System_Achsabstand.Enabled = False
            Tbx_System_Achsabstand.Text = (HbvTraeger.Holzbalken.Balkenbreite / 1000).ToString("0.00")
            HbvTraeger.Schalungsdicke = 0.0
            Tbx_System_Schalungsdicke.Text = "0"
            Tbx_System_Schalungsdicke.Enabled = False
            Tbx_System_Schalungswichte.Enabled = False
            PicBox_SystemQuerschnitt.Refresh()
            PicBox_System.Refresh()
        Else
            HbvTraeger.Holzbalken.IsDippelbaum = False
            ' Restores fixed defaults rather than any earlier user value: spacing 1000 (shown as
            ' "1.00") and formwork thickness 21.
            HbvTraeger.BalkenAchsAbstand = 1000
            Tbx_System_Achsabstand.Enabled = True
            Tbx_System_Achsabstand.Text = (HbvTraeger.BalkenAchsAbstand / 1000).ToString("0.00")
            HbvTraeger.Schalungsdicke = 21.0
            Tbx_System_Schalungsdicke.Text = "21"
            Tbx_System_Schalungsdicke.Enabled = True
            Tbx_System_Schalungswichte.Enabled = True
            PicBox_SystemQuerschnitt.Refresh()
            PicBox_System.Refresh()
        End If
        ' The slab takes the new spacing, and the drawings show it.
        If FlagInitialized Then TabPage_System_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Switching between t0 and too raises CheckedChanged on both radios, so
    ''' SetTragfaehigkeitsBoxen runs once for each. The check on FlagInitialized suppresses calls
    ''' that arrive while the form is still being set up.
    ''' </summary>
    Private Sub RadioButton_Tragfaehigkeit_t0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Tragfaehigkeit_t0.CheckedChanged
        If Not FlagInitialized Then Exit Sub
        SetTragfaehigkeitsBoxen()
    End Sub

    ''' <summary>
    ''' Same action as the t0 handler. Both radios route to one refresh of the capacity boxes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Tragfaehigkeit_too.CheckedChanged
        If Not FlagInitialized Then Exit Sub
        SetTragfaehigkeitsBoxen()

    End Sub

    ''' <summary>
    ''' For single-span beams the model is recomputed directly. Otherwise the earlier connector
    ''' iteration is marked outdated with a yellow background, smiley image 1 and Flag_IterationDone
    ''' = False, so the iteration must be run again.
    ''' </summary>
    Private Sub CheckBox_Verbinder_AuflagerLinks90_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Verbinder_AuflagerLinks90.CheckedChanged
        HbvTraeger.Schubfuge.AuflagerLinksAnders = CheckBox_Verbinder_AuflagerLinks90.Checked
        If HbvTraeger.Einfeldtraeger = True Then
            RefreshHBV()
        Else : PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Flag_IterationDone = False
        End If

        ' Runs after the If in both branches, so the multi-span case is also recomputed and both
        ' connector drawings repaint with the new support setting.
        RefreshHBV()
        PicBox_Verbinderanordnung.Refresh()
        PicBox_Schubdeckung.Refresh()

    End Sub

    ''' <summary>
    ''' Mirror of the left-support handler, for the right support; the same outdated-iteration
    ''' marking applies.
    ''' </summary>
    Private Sub CheckBox_Verbinder_AuflagerRechts90_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Verbinder_AuflagerRechts90.CheckedChanged
        HbvTraeger.Schubfuge.AuflagerRechtsAnders = CheckBox_Verbinder_AuflagerRechts90.Checked
        If HbvTraeger.Einfeldtraeger = True Then
            RefreshHBV()
        Else : PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Flag_IterationDone = False
        End If
        RefreshHBV()
        PicBox_Verbinderanordnung.Refresh()
        PicBox_Schubdeckung.Refresh()

    End Sub

    ''' <summary>
    ''' The flag is derived from the Gleichverteilung radio rather than from sender. When
    ''' fire-optimised distribution becomes checked and Gleichverteilung is unchecked, the flag
    ''' becomes True.
    ''' </summary>
    Private Sub RadioButton_Verbinder_Brandschutzverteilung_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Verbinder_Brandschutzverteilung.CheckedChanged

        If RadioButton_Verbinder_Gleichverteilung.Checked = True Then
            HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert = False
        Else : HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert = True
        End If

        RefreshHBV()
        PictureBox_Verbinder_Queschnitt.Refresh()
    End Sub


    ''' <summary>
    ''' One check box state enables all five staggered-reinforcement inputs together: the extra
    ''' area, both position boxes and the two position buttons.
    ''' </summary>
    Private Sub CheckBox_StuetzbewehrungGestaffelt_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_StuetzbewehrungGestaffelt.CheckedChanged

        Tbx_Stuetzbewehrung_As2bis.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Tbx_Stuetzbewehrung_As2von.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Btn_Stuetzbewehrung_PosUebernehmen_As2von.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked
        Tbx_Stuetzbewehrung_As2.Enabled = CheckBox_StuetzbewehrungGestaffelt.Checked

    End Sub


    ''' <summary>
    ''' Pattern shared by the Paint handlers below. A screen bitmap is sized to the picture box, and
    ''' a print bitmap is Seitenbreite wide and twice the box height at Resolution dpi. For a
    ''' 400×150 box, the print bitmap is Seitenbreite×300.
    ''' </summary>
    Private Sub PicBox_System_Paint(sender As Object, e As PaintEventArgs) Handles PicBox_System.Paint

        Laengsschnitt = New Bitmap(PicBox_System.Width, PicBox_System.Height)
        print_Laengsschnitt = New Bitmap(Seitenbreite, PicBox_System.Height * 2)
        print_Laengsschnitt.SetResolution(Resolution, Resolution)

        Dim Grafik, print_Grafik As Graphics
        Dim Zeichner As New StaticSystemDraw
        Grafik = Graphics.FromImage(Laengsschnitt)
        print_Grafik = Graphics.FromImage(print_Laengsschnitt)

        ' The same drawer draws the model into both bitmaps. Only the screen bitmap is copied onto
        ' the control and disposed, while print_Laengsschnitt keeps the latest page-width drawing.
        Zeichner.Draw(HbvTraeger, Laengsschnitt.Size, Grafik, String_Abspriessung)
        Zeichner.Draw(HbvTraeger, print_Laengsschnitt.Size, print_Grafik, String_Abspriessung)
        e.Graphics.DrawImage(Laengsschnitt, 0, 0)
        Grafik.Dispose()
        print_Grafik.Dispose()
        Laengsschnitt.Dispose()
    End Sub

    ''' <summary>
    ''' Same two-bitmap pattern for the load diagram. Each repaint replaces print_LastGrafik with a
    ''' drawing of the current model loads.
    ''' </summary>
    Private Sub PicBox_Belastung_Paint(sender As Object, e As PaintEventArgs) Handles PicBox_Belastung.Paint
        LastGrafik = New Bitmap(PicBox_Belastung.Width, PicBox_Belastung.Height)
        print_LastGrafik = New Bitmap(Seitenbreite, PicBox_Belastung.Height * 2)
        print_LastGrafik.SetResolution(Resolution, Resolution)

        Dim Grafik, print_Grafik As Graphics
        Dim Zeichner As New Grafix.LoadsDraw
        Grafik = Graphics.FromImage(LastGrafik)
        print_Grafik = Graphics.FromImage(print_LastGrafik)

        Zeichner.Draw(HbvTraeger, LastGrafik.Size, Grafik)
        Zeichner.Draw(HbvTraeger, print_LastGrafik.Size, print_Grafik)
        e.Graphics.DrawImage(LastGrafik, 0, 0)
        Grafik.Dispose()
        print_Grafik.Dispose()
        LastGrafik.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a third, plot-size bitmap: Plotbreite wide and four times the box height. For a box
    ''' height of 200, the print bitmap is 400 high and the plot bitmap is 800 high.
    ''' </summary>
    Private Sub PicBox_Verbinderanordnung_Paint(sender As Object, e As PaintEventArgs) Handles PicBox_Verbinderanordnung.Paint
        VB_Anordnung = New Bitmap(PicBox_Verbinderanordnung.Width, PicBox_Verbinderanordnung.Height)
        print_VB_Anordnung = New Bitmap(Seitenbreite, PicBox_Verbinderanordnung.Height * 2)
        print_VB_Anordnung.SetResolution(Resolution, Resolution)

        plot_VB_Anordnung = New Bitmap(Plotbreite, PicBox_Verbinderanordnung.Height * 2 * 2)
        plot_VB_Anordnung.SetResolution(Resolution, Resolution)

        Dim Grafik, print_Grafik, plot_Grafik As Graphics
        Dim Zeichner As New Grafix.VB_VerteilungDraw
        Grafik = Graphics.FromImage(VB_Anordnung)
        print_Grafik = Graphics.FromImage(print_VB_Anordnung)
        plot_Grafik = Graphics.FromImage(plot_VB_Anordnung)

        Zeichner.Draw(HbvTraeger, VB_Anordnung.Size, Grafik, Sprache)
        Zeichner.Draw(HbvTraeger, print_VB_Anordnung.Size, print_Grafik, Sprache)
        ' All three calls share one drawer instance, so any state it keeps between calls carries
        ' over from the screen drawing to the plot drawing.
        Zeichner.Draw(HbvTraeger, plot_VB_Anordnung.Size, plot_Grafik, Sprache)

        e.Graphics.DrawImage(VB_Anordnung, 0, 0)
        Grafik.Dispose()
        print_Grafik.Dispose()
        plot_Grafik.Dispose()
        VB_Anordnung.Dispose()
        ' The count is read only after all three Draw calls, so it is the value the drawer left
        ' after the plot-size drawing.
        Lbl_Verbinder_aktuelleAnzahl.Text = Zeichner.VerbinderStueckzahl.ToString("0")
    End Sub

    ''' <summary>
    ''' The drawer class depends on the Dippelbaum radio. Both branches write the same fields, so
    ''' print_Querschnitt_ohneVB always holds the cross-section type that was painted last.
    ''' </summary>
    Private Sub PicBox_SystemQuerschnitt_Paint(sender As Object, e As PaintEventArgs) Handles PicBox_SystemQuerschnitt.Paint

        ' Branches on the radio's Checked state rather than on HbvTraeger.Holzbalken.IsDippelbaum,
        ' which its handler sets to the same value.
        If RadioBtn_System_Dippelbaum.Checked = True Then
            Querschnitt_ohneVB = New Bitmap(PicBox_SystemQuerschnitt.Width, PicBox_SystemQuerschnitt.Height)
            print_Querschnitt_ohneVB = New Bitmap(Seitenbreite, PicBox_SystemQuerschnitt.Height * 2)
            print_Querschnitt_ohneVB.SetResolution(Resolution, Resolution)

            Dim Grafik, print_Grafik As Graphics
            Dim Zeichner As New Grafix.QuerschnittDippelDraw
            Grafik = Graphics.FromImage(Querschnitt_ohneVB)
            print_Grafik = Graphics.FromImage(print_Querschnitt_ohneVB)

            Zeichner.Draw(HbvTraeger, Querschnitt_ohneVB.Size, Grafik)
            Zeichner.Draw(HbvTraeger, print_Querschnitt_ohneVB.Size, print_Grafik)
            e.Graphics.DrawImage(Querschnitt_ohneVB, 0, 0)
            Grafik.Dispose()
            print_Grafik.Dispose()
            Querschnitt_ohneVB.Dispose()
        Else
            Querschnitt_ohneVB = New Bitmap(PicBox_SystemQuerschnitt.Width, PicBox_SystemQuerschnitt.Height)
            print_Querschnitt_ohneVB = New Bitmap(Seitenbreite, PicBox_SystemQuerschnitt.Height * 2)
            print_Querschnitt_ohneVB.SetResolution(Resolution, Resolution)

            Dim Grafik, print_Grafik As Graphics
            Dim Zeichner As New Grafix.QuerschnittDraw
            Grafik = Graphics.FromImage(Querschnitt_ohneVB)
            print_Grafik = Graphics.FromImage(print_Querschnitt_ohneVB)

            Zeichner.Draw(HbvTraeger, Querschnitt_ohneVB.Size, Grafik)
            Zeichner.Draw(HbvTraeger, print_Querschnitt_ohneVB.Size, print_Grafik)
            e.Graphics.DrawImage(Querschnitt_ohneVB, 0, 0)
            Grafik.Dispose()
            print_Grafik.Dispose()
            Querschnitt_ohneVB.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The print bitmap here is five times the box height, not twice, giving the shear-coverage
    ''' diagram more vertical room on the page.
    ''' </summary>
    Private Sub PicBox_Schubdeckung_Paint(sender As Object, e As PaintEventArgs) Handles PicBox_Schubdeckung.Paint
        VB_Schubdeckung = New Bitmap(PicBox_Schubdeckung.Width, PicBox_Schubdeckung.Height)
        print_VB_Schubdeckung = New Bitmap(Seitenbreite, PicBox_Schubdeckung.Height * 5)
        print_VB_Schubdeckung.SetResolution(Resolution, Resolution)

        Dim Grafik, print_Grafik As Graphics
        Dim Zeichner As New Grafix.SchubdeckungDraw
        Grafik = Graphics.FromImage(VB_Schubdeckung)
        print_Grafik = Graphics.FromImage(print_VB_Schubdeckung)

        Zeichner.Draw(HbvTraeger, VB_Schubdeckung.Size, Grafik)
        Zeichner.Draw(HbvTraeger, print_VB_Schubdeckung.Size, print_Grafik)
        e.Graphics.DrawImage(VB_Schubdeckung, 0, 0)
        Grafik.Dispose()
        print_Grafik.Dispose()
        VB_Schubdeckung.Dispose()
    End Sub

    ''' <summary>
    ''' Cross-section with connectors, chosen between Dippelbaum and ordinary beam like the plain
    ''' cross-section. The print height is again five times the box height.
    ''' </summary>
    Private Sub PictureBox_Verbinder_Queschnitt_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox_Verbinder_Queschnitt.Paint
        If RadioBtn_System_Dippelbaum.Checked = True Then
            Querschnitt_mitVB = New Bitmap(PictureBox_Verbinder_Queschnitt.Width, PictureBox_Verbinder_Queschnitt.Height)
            print_Querschnitt_mitVB = New Bitmap(Seitenbreite, PictureBox_Verbinder_Queschnitt.Height * 5)
            print_Querschnitt_mitVB.SetResolution(Resolution, Resolution)

            Dim Grafik, print_Grafik As Graphics
            Dim Zeichner As New Grafix.VerbinderQuerschnittDippelDraw
            Grafik = Graphics.FromImage(Querschnitt_mitVB)
            print_Grafik = Graphics.FromImage(print_Querschnitt_mitVB)

            Zeichner.Draw(HbvTraeger, Querschnitt_mitVB.Size, Grafik)
            Zeichner.Draw(HbvTraeger, print_Querschnitt_mitVB.Size, print_Grafik)
            e.Graphics.DrawImage(Querschnitt_mitVB, 0, 0)
            Grafik.Dispose()
            print_Grafik.Dispose()
            Querschnitt_mitVB.Dispose()
        Else
            Querschnitt_mitVB = New Bitmap(PictureBox_Verbinder_Queschnitt.Width, PictureBox_Verbinder_Queschnitt.Height)
            print_Querschnitt_mitVB = New Bitmap(Seitenbreite, PictureBox_Verbinder_Queschnitt.Height * 5)
            print_Querschnitt_mitVB.SetResolution(Resolution, Resolution)

            Dim Grafik, print_Grafik As Graphics
            Dim Zeichner As New BradaVan.Hbv.Grafix.VerbinderQuerschnittDraw
            Grafik = Graphics.FromImage(Querschnitt_mitVB)
            print_Grafik = Graphics.FromImage(print_Querschnitt_mitVB)

            Zeichner.Draw(HbvTraeger, Querschnitt_mitVB.Size, Grafik)
            Zeichner.Draw(HbvTraeger, print_Querschnitt_mitVB.Size, print_Grafik)
            e.Graphics.DrawImage(Querschnitt_mitVB, 0, 0)
            Grafik.Dispose()
            print_Grafik.Dispose()
            Querschnitt_mitVB.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Residual cross-section for fire design. The drawers receive HbvTraeger.Feuerwiderstand in
    ''' addition to the model, so the drawing follows the selected fire resistance.
    ''' </summary>
    Private Sub PictureBox_BS_ideellerRestquerschnitt_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox_BS_ideellerRestquerschnitt.Paint

        If RadioBtn_System_Dippelbaum.Checked = True Then
            Querschnitt_BS = New Bitmap(PictureBox_BS_ideellerRestquerschnitt.Width, PictureBox_BS_ideellerRestquerschnitt.Height)
            print_Querschnitt_BS = New Bitmap(Seitenbreite, PictureBox_BS_ideellerRestquerschnitt.Height * 5)
            print_Querschnitt_BS.SetResolution(Resolution, Resolution)

            Dim Grafik, print_Grafik As Graphics
            Dim Zeichner As New Grafix.VerbinderQuerschnittDippelBSDraw
            Grafik = Graphics.FromImage(Querschnitt_BS)
            print_Grafik = Graphics.FromImage(print_Querschnitt_BS)

            Zeichner.Draw(HbvTraeger, Querschnitt_BS.Size, Grafik, HbvTraeger.Feuerwiderstand)
            Zeichner.Draw(HbvTraeger, print_Querschnitt_BS.Size, print_Grafik, HbvTraeger.Feuerwiderstand)
            e.Graphics.DrawImage(Querschnitt_BS, 0, 0)
            Grafik.Dispose()
            print_Grafik.Dispose()
            Querschnitt_BS.Dispose()
        Else
            Querschnitt_BS = New Bitmap(PictureBox_BS_ideellerRestquerschnitt.Width, PictureBox_BS_ideellerRestquerschnitt.Height)
            print_Querschnitt_BS = New Bitmap(Seitenbreite, PictureBox_BS_ideellerRestquerschnitt.Height * 5)
            print_Querschnitt_BS.SetResolution(Resolution, Resolution)

            Dim Grafik, print_Grafik As Graphics
            Dim Zeichner As New Grafix.QuerschnittBSDraw
            Grafik = Graphics.FromImage(Querschnitt_BS)
            print_Grafik = Graphics.FromImage(print_Querschnitt_BS)

            Zeichner.Draw(HbvTraeger, Querschnitt_BS.Size, Grafik, HbvTraeger.Feuerwiderstand)
            Zeichner.Draw(HbvTraeger, print_Querschnitt_BS.Size, print_Grafik, HbvTraeger.Feuerwiderstand)
            e.Graphics.DrawImage(Querschnitt_BS, 0, 0)
            Grafik.Dispose()
            print_Grafik.Dispose()
            Querschnitt_BS.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one draws nothing itself. It only shows a bitmap prepared
    ''' elsewhere and leaves the box blank while Schubdeckung_BS is Nothing.
    ''' </summary>
    Private Sub PictureBox_BS_Schubdeckung_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox_BS_Schubdeckung.Paint

        If Not Schubdeckung_BS Is Nothing Then
            e.Graphics.DrawImage(Schubdeckung_BS, 0, 0)
        End If


    End Sub

    ''' <summary>
    ''' Reinforced-concrete legend, using the same screen/print pattern. It is repainted from the
    ''' combo handler below after the concrete values change.
    ''' </summary>
    Private Sub PictureBox_LegendeStahlbeton_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox_LegendeStahlbeton.Paint
        StahlbetonGrafik = New Bitmap(PictureBox_LegendeStahlbeton.Width, PictureBox_LegendeStahlbeton.Height)
        print_StahlbetonGrafik = New Bitmap(Seitenbreite, PictureBox_LegendeStahlbeton.Height * 2)
        print_StahlbetonGrafik.SetResolution(Resolution, Resolution)

        Dim Grafik, print_Grafik As Graphics
        Dim Zeichner As New Grafix.StahlbetonDraw
        Grafik = Graphics.FromImage(StahlbetonGrafik)
        print_Grafik = Graphics.FromImage(print_StahlbetonGrafik)


        Zeichner.Draw(HbvTraeger, StahlbetonGrafik.Size, Grafik)
        Zeichner.Draw(HbvTraeger, print_StahlbetonGrafik.Size, print_Grafik)
        e.Graphics.DrawImage(StahlbetonGrafik, 0, 0)
        Grafik.Dispose()
        print_Grafik.Dispose()
        StahlbetonGrafik.Dispose()

    End Sub

    ''' <summary>
    ''' Handles both the cover and the bar-diameter combos. It ignores events before initialization,
    ''' so filling the combos during setup does not write to the model.
    ''' </summary>
    Private Sub ComboBox_Betondeckung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbx_Stb_Betondeckung.SelectedIndexChanged, Cbx_Stb_StabdurchmesserLaengs.SelectedIndexChanged
        If Not FlagInitialized Then Exit Sub
        HbvTraeger.BetonPlatte.Betondeckung = CDbl(Cbx_Stb_Betondeckung.Text)
        HbvTraeger.BetonPlatte.Stabdurchmesser_laengs = CDbl(Cbx_Stb_StabdurchmesserLaengs.Text)
        ' The spacing text is scaled by 10 before storage: an entry of "15" is stored as 150.
        HbvTraeger.BetonPlatte.Stababstand_laengs = ParseDbl(Tbx_Stb_StababstandLaengs.Text) * 10
        ' The chosen diameter is mirrored into the longitudinal-reinforcement box so that both
        ' views show the same value.
        Tbx_Stb_DurchmesserLaengsbewehrung.Text = Cbx_Stb_StabdurchmesserLaengs.Text


        ' The model is updated before the check is recomputed and the legend is repainted, so both
        ' read the new cover, diameter and spacing.
        RefreshStahlbetonNachweis()
        PictureBox_LegendeStahlbeton.Refresh()
    End Sub


#End Region

End Class
