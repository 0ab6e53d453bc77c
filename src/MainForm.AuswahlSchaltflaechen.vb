
' Event handlers of the main form that react to combo-box selections and button clicks: they
' rebuild the deflection evaluation, switch the connector regions, update the fire-resistance
' duration, swap sound-insulation images, mirror connector spacing, and run the output actions
' (PDF, logo, page header, printing, recommendations). All handlers read and write shared
' form-level state, chiefly HbvTraeger, Norm, Configs and the user-data paths, and then repaint
' the controls that depend on the changed values. The connector-region, fire-duration selection
' and symmetry handlers work as a set: the region choice sets HbvTraeger.OptBereiche and enables
' the symmetry button, which then copies the spacing values and re-raises NumUp01_ValueChanged for
' each region. Handlers guarded by FlagInitialized do nothing while that flag is False.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Baustatik (Auswertungstab)"

    ''' <summary>
    ''' Every selection change rebuilds all deflection arrays from the governing load combinations
    ''' of HbvTraeger, not only the one chosen. The branch depends on Norm, and it fills the eta
    ''' panels and the Durchbiegung display. The meaning of each SelectedIndex differs between the
    ''' branches below, so the combo's item list must match the active norm.
    ''' </summary>
    Private Sub ComboBox_Durchbiegungsanteile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Durchbiegungsanteile.SelectedIndexChanged

        Dim cbx As ComboBox
        ' Implicit conversion from Object, so the handler only works when sender is a ComboBox.
        cbx = sender

        ' Each array has one entry per calculation point, indices 0 to Rechenpunkte.
        Dim w_G_inst(Rechenpunkte) As Double
        Dim w_Q_inst_rare(Rechenpunkte) As Double
        Dim w_Q_inst_perm(Rechenpunkte) As Double
        Dim w_G_fin(Rechenpunkte) As Double
        Dim w_Q_fin_perm(Rechenpunkte) As Double
        Dim w_Q_fin_rare(Rechenpunkte) As Double
        ' w_inst_rare and w_net_fin_perm are filled only in the Case Else branch, and
        ' w_fin_perm_plus_w0 and eta_relativ_perm only in the DIN branch. Arrays not filled by the
        ' active branch keep their default zeros.
        Dim w_inst_rare(Rechenpunkte) As Double
        Dim w_fin_rare(Rechenpunkte) As Double
        Dim w_fin_perm(Rechenpunkte) As Double
        Dim w_net_fin_perm(Rechenpunkte) As Double
        Dim w_fin_rare_minus_G_inst(Rechenpunkte) As Double

        Dim w_fin_perm_plus_w0(Rechenpunkte) As Double

        Dim eta_relativ_rare1(Rechenpunkte) As Double
        Dim eta_relativ_rare2(Rechenpunkte) As Double
        Dim eta_relativ_perm(Rechenpunkte) As Double

        ' Set before any branch, so the display gets the current span even if the loop below
        ' throws.
        Durchbiegung.Stuetzweite = HbvTraeger.Stuetzweite

        Dim Spooler As New Spooler
        Spooler.Text = Sprache.String_Berechnung

        Select Case Norm

            Case Enums.Bemessungsnormen.DIN1052_2004


                ' In this branch the spooler is reset and shown once before the loop; the other
                ' branches do it on every point.
                Spooler.ProgressBar.Value = 0
                Spooler.Show()

                For i = 0 To Rechenpunkte


                    ' Kept in its own Try so that a failed permanent read leaves w_G_inst(i) at 0
                    ' without skipping the reads below.
                    Try
                        w_G_inst(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                    Catch ex As Exception

                    End Try

                    ' The five reads share one Try. If one throws, the reads after it for this
                    ' point are skipped and stay 0. For example, a failure at the perm t0 read
                    ' leaves w_Q_inst_perm, w_G_fin, w_Q_fin_perm and w_Q_fin_rare at 0 for that
                    ' point.
                    Try
                        w_Q_inst_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_Q_inst_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_t0(i).Verformung

                        w_G_fin(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        w_Q_fin_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        w_Q_fin_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                    Catch ex As Exception

                    End Try

                    w_fin_rare(i) = w_G_fin(i) + w_Q_fin_rare(i)
                    w_fin_perm(i) = w_G_fin(i) + w_Q_fin_perm(i)
                    ' Final rare deflection minus the instantaneous permanent part. For example,
                    ' w_G_fin = 8, w_Q_fin_rare = 12 and w_G_inst = 5 give 20 − 5 = 15.
                    w_fin_rare_minus_G_inst(i) = w_fin_rare(i) - w_G_inst(i)
                    ' Holds the same values as w_fin_perm; nothing further is added here.
                    w_fin_perm_plus_w0(i) = w_fin_perm(i)

                    ' i / 2 is a Double and is rounded to an Integer for the bar (2.5 becomes 2
                    ' under VB's round-half-to-even), so the bar ends near Rechenpunkte / 2.
                    Spooler.ProgressBar.Value = i / 2

                    ' Eta Berechnungen Durchbiegung für Abmaß

                    eta_relativ_rare1(i) = 100 * w_Q_inst_rare(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungRare1.Text))
                    ' Every eta line has the form 100 * w / (HbvTraeger.FeldStuetzweite(point) / n),
                    ' where n is the ratio typed into the matching limit combo box. For example,
                    ' 6000 / 300 gives 20, and w = 15 then gives eta = 75.
                    eta_relativ_rare2(i) = 100 * w_fin_rare_minus_G_inst(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungRare2.Text))
                    ' The Rechenpunkt lookups lie outside any Try, so a failing read there aborts
                    ' the handler. If a limit ratio parses to 0, the divisor becomes infinite and
                    ' eta becomes 0.
                    eta_relativ_perm(i) = 100 * w_fin_perm_plus_w0(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungPerm.Text))

                Next

                Spooler.Hide()

                ' Only this branch sets all three eta panels; SIA and the default branch leave
                ' panel 3 with its earlier value.
                EtaPanel_Durchbiegungsnachweis1.Value = Feldoperationen.Feldmaximum(eta_relativ_rare1)
                EtaPanel_Durchbiegungsnachweis2.Value = Feldoperationen.Feldmaximum(eta_relativ_rare2)
                EtaPanel_Durchbiegungsnachweis3.Value = Feldoperationen.Feldmaximum(eta_relativ_perm)
                ' A SelectedIndex outside 0–7, such as −1, matches no case, and Durchbiegung keeps
                ' its previous curve and caption.
                Select Case cbx.SelectedIndex
                    Case 0
                        Durchbiegung.caption = "w,G,inst"
                        ' The local array itself is handed to the display, which receives an array
                        ' filled afresh on every selection change.
                        Durchbiegung.Durchbiegung = w_G_inst
                    Case 1
                        Durchbiegung.caption = "w,Q,inst,rare"
                        Durchbiegung.Durchbiegung = w_Q_inst_rare
                    Case 2
                        Durchbiegung.caption = "w,Q,inst,perm"
                        Durchbiegung.Durchbiegung = w_Q_inst_perm
                    Case 3
                        Durchbiegung.caption = "w,G,fin"
                        Durchbiegung.Durchbiegung = w_G_fin
                    Case 4
                        Durchbiegung.caption = "w,Q,fin,rare"
                        Durchbiegung.Durchbiegung = w_Q_fin_rare
                    Case 5
                        Durchbiegung.caption = "w,Q,fin,perm"
                        Durchbiegung.Durchbiegung = w_Q_fin_perm

                    Case 6
                        Durchbiegung.caption = "w,fin,rare - w,G,inst"
                        Durchbiegung.Durchbiegung = w_fin_rare_minus_G_inst

                    Case 7
                        Durchbiegung.caption = "w,fin,perm - w0"
                        Durchbiegung.Durchbiegung = w_fin_perm_plus_w0
                End Select
            ' The progress bar is reset to 0 and Show is called on every point, so the bar drops
            ' back before each update.
            Case Enums.Bemessungsnormen.SIA_265
                For i = 0 To Rechenpunkte
                    Spooler.ProgressBar.Value = 0


                    Spooler.Show()

                    ' If the instantaneous read fails, w_G_fin(i) is skipped too and stays 0.
                    Try
                        w_G_inst(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_G_fin(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                    Catch ex As Exception

                    End Try


                    Try
                        w_Q_inst_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_Q_fin_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        w_Q_inst_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_Q_fin_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                    Catch ex As Exception

                    End Try


                    w_fin_perm(i) = w_G_fin(i) + w_Q_fin_perm(i)
                    w_fin_rare(i) = w_G_fin(i) + w_Q_fin_rare(i)
                    w_fin_rare_minus_G_inst(i) = w_fin_rare(i) - w_G_inst(i)
                    Spooler.ProgressBar.Value = i / 2

                    ' Eta Berechnungen Durchbiegung für Abmaß

                    eta_relativ_rare1(i) = 100 * w_fin_rare_minus_G_inst(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungRare1.Text))
                    eta_relativ_rare2(i) = 100 * w_fin_perm(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungPerm.Text))

                Next

                Spooler.Hide()

                EtaPanel_Durchbiegungsnachweis1.Value = Feldoperationen.Feldmaximum(eta_relativ_rare1)
                EtaPanel_Durchbiegungsnachweis2.Value = Feldoperationen.Feldmaximum(eta_relativ_rare2)
                ' SIA order: index 1 is w,G,fin and 2 is w,Q,inst,rare, the reverse of the DIN
                ' list, and index 7 shows w_fin_perm.
                Select Case cbx.SelectedIndex
                    Case 0
                        Durchbiegung.caption = "w,G,inst"
                        Durchbiegung.Durchbiegung = w_G_inst

                    Case 1
                        Durchbiegung.caption = "w,G,fin"
                        Durchbiegung.Durchbiegung = w_G_fin

                    Case 2
                        Durchbiegung.caption = "w,Q,inst,rare"
                        Durchbiegung.Durchbiegung = w_Q_inst_rare


                    Case 3
                        Durchbiegung.caption = "w,Q,fin,rare"
                        Durchbiegung.Durchbiegung = w_Q_fin_rare

                    Case 4
                        Durchbiegung.caption = "w,Q,inst,perm"
                        Durchbiegung.Durchbiegung = w_Q_inst_perm

                    Case 5
                        Durchbiegung.caption = "w,Q,fin,perm"
                        Durchbiegung.Durchbiegung = w_Q_fin_perm

                    Case 6
                        Durchbiegung.caption = "w,fin,rare - w,G,inst"
                        Durchbiegung.Durchbiegung = w_fin_rare_minus_G_inst

                    Case 7
                        Durchbiegung.caption = "w,fin,perm"
                        Durchbiegung.Durchbiegung = w_fin_perm

                End Select

            ' Covers every norm other than DIN1052_2004 and SIA_265. Only w_G_inst, w_Q_inst_rare,
            ' w_G_fin and w_Q_fin_perm are read, so w_Q_inst_perm and w_Q_fin_rare stay zero here.
            Case Else

                For i = 0 To Rechenpunkte
                    Spooler.ProgressBar.Value = 0


                    Spooler.Show()

                    Try
                        w_G_inst(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                    Catch ex As Exception

                    End Try


                    Try
                        w_Q_inst_rare(i) = HbvTraeger.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
                        w_G_fin(i) = HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                        w_Q_fin_perm(i) = HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_too(i).Verformung
                    Catch ex As Exception

                    End Try


                    ' Instantaneous total, e.g. 5 + 9 = 14, checked against the Rare1 ratio below.
                    w_inst_rare(i) = w_G_inst(i) + w_Q_inst_rare(i)
                    w_fin_perm(i) = w_G_fin(i) + w_Q_fin_perm(i)
                    ' A copy of w_fin_perm, checked against the Perm ratio.
                    w_net_fin_perm(i) = w_fin_perm(i)
                    Spooler.ProgressBar.Value = i / 2

                    ' Eta Berechnungen Durchbiegung für Abmaß

                    eta_relativ_rare1(i) = 100 * w_inst_rare(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungRare1.Text))
                    eta_relativ_rare2(i) = 100 * w_net_fin_perm(i) / (HbvTraeger.FeldStuetzweite(HbvTraeger.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Rechenpunkt) / Parsing.ParseDbl(ComboBox_DurchbiegungsbegrenzungPerm.Text))

                Next

                Spooler.Hide()

                EtaPanel_Durchbiegungsnachweis1.Value = Feldoperationen.Feldmaximum(eta_relativ_rare1)
                EtaPanel_Durchbiegungsnachweis2.Value = Feldoperationen.Feldmaximum(eta_relativ_rare2)

                ' Only indices 0–6 exist here, so index 7 leaves the display unchanged.
                Select Case cbx.SelectedIndex
                    Case 0
                        Durchbiegung.caption = "w,G,inst"
                        Durchbiegung.Durchbiegung = w_G_inst

                    Case 1
                        Durchbiegung.caption = "w,Q,inst,rare"
                        Durchbiegung.Durchbiegung = w_Q_inst_rare

                    Case 2
                        Durchbiegung.caption = "w,G,fin"
                        Durchbiegung.Durchbiegung = w_G_fin


                    Case 3
                        Durchbiegung.caption = "w,Q,fin,perm"
                        Durchbiegung.Durchbiegung = w_Q_fin_perm

                    Case 4
                        Durchbiegung.caption = "w,inst,rare"
                        Durchbiegung.Durchbiegung = w_inst_rare


                    Case 5
                        Durchbiegung.caption = "w,fin,perm"
                        Durchbiegung.Durchbiegung = w_fin_perm

                    Case 6
                        Durchbiegung.caption = "w,net,fin,perm"
                        Durchbiegung.Durchbiegung = w_net_fin_perm

                End Select

        End Select

        ' Repaint once after all branches, so the display and panels show the values assigned
        ' above.
        Durchbiegung.Refresh()

        EtaPanel_Durchbiegungsnachweis1.Refresh()
        EtaPanel_Durchbiegungsnachweis2.Refresh()
        EtaPanel_Durchbiegungsnachweis3.Refresh()

    End Sub

#End Region

#Region " Teilquerschnitt (Isotropbalkentab)"

#Region "Extras (Isotropbalkentab)"

    ''' <summary>
    ''' Maps the selected index to a region count and enables that many spacing inputs: 0 gives 1
    ''' region (NumUp01), 1 gives 2, 2 gives 4 (NumUp01–04), 3 gives 5 (NumUp01–05), and any other
    ''' index, including −1, gives 10. The symmetry button is enabled only for 4 or more regions,
    ''' matching the cases Btn_Verbinder_Symmetrie_Click handles.
    ''' </summary>
    Private Sub Cbx_Verbinderanordnung_OptiBereiche_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_Verbinderanordnung_OptiBereiche.SelectedIndexChanged

        ' Skips the work while the form is still being set up, when selection events fire before
        ' HbvTraeger is ready.
        If FlagInitialized = True Then

            Select Case Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex
                Case 0
                    NumUp01.Enabled = True
                    NumUp02.Enabled = False
                    NumUp03.Enabled = False
                    NumUp04.Enabled = False
                    NumUp05.Enabled = False
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 1
                    Btn_Verbinder_Symmetrie.Enabled = False

                Case 1
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = False
                    NumUp04.Enabled = False
                    NumUp05.Enabled = False
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 2
                    Btn_Verbinder_Symmetrie.Enabled = False

                Case 2
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = True
                    NumUp04.Enabled = True
                    NumUp05.Enabled = False
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 4
                    Btn_Verbinder_Symmetrie.Enabled = True


                Case 3
                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = True
                    NumUp04.Enabled = True
                    NumUp05.Enabled = True
                    NumUp06.Enabled = False
                    NumUp07.Enabled = False
                    NumUp08.Enabled = False
                    NumUp09.Enabled = False
                    NumUp10.Enabled = False
                    HbvTraeger.OptBereiche = 5
                    Btn_Verbinder_Symmetrie.Enabled = True

                Case Else

                    NumUp01.Enabled = True
                    NumUp02.Enabled = True
                    NumUp03.Enabled = True
                    NumUp04.Enabled = True
                    NumUp05.Enabled = True
                    NumUp06.Enabled = True
                    NumUp07.Enabled = True
                    NumUp08.Enabled = True
                    NumUp09.Enabled = True
                    NumUp10.Enabled = True
                    HbvTraeger.OptBereiche = 10
                    Btn_Verbinder_Symmetrie.Enabled = True

            End Select

            ' Repainted so the shear-coverage picture reflects the new region count.
            PicBox_Schubdeckung.Refresh()

        End If

    End Sub

#End Region

#Region "Brandschuztnachweis"

    ''' <summary>
    ''' The duration is stored before the repaint and the check, so both use the new value. CInt
    ''' raises an exception for text that is not numeric, so the list items must be numbers.
    ''' </summary>
    Private Sub Cbx_BS_Dauer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_BS_Dauer.SelectedIndexChanged
        If FlagInitialized = True Then

            HbvTraeger.Feuerwiderstand = CInt(Cbx_BS_Dauer.Text)
            PictureBox_BS_ideellerRestquerschnitt.Refresh()
            Brandschutznachweis()
        End If
    End Sub

    Private Sub Cbx_BS_Dauer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Cbx_BS_Dauer.Validating
        ' For non-numeric text only a message is shown. e.Cancel stays False, so focus can leave,
        ' and Feuerwiderstand keeps its previous value.
        If IsNumeric(Cbx_BS_Dauer.Text) = True Then
            ' Unlike the selection handler, this path neither checks FlagInitialized nor refreshes
            ' the residual cross-section picture.
            HbvTraeger.Feuerwiderstand = CInt(Cbx_BS_Dauer.Text)
            Brandschutznachweis()
        Else
            MsgBox(Sprache.EM_NotNumeric)

        End If
    End Sub

#End Region

    ''' <summary>
    ''' The combo's item order must match ImageList_Deckentypen one-to-one; index −1 makes the
    ''' Images lookup throw.
    ''' </summary>
    Private Sub ImageCmbDeckentypen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageCmbDeckentypen.SelectedIndexChanged
        PicBox_SS_Typ.Image = ImageList_Deckentypen.Images(ImageCmbDeckentypen.SelectedIndex)
        ' Passes its own sender and args to Tbx_Schall_Ln_w_TextChanged, so that handler runs as
        ' if the text box had changed.
        Tbx_Schall_Ln_w_TextChanged(sender, e)
    End Sub

    Private Sub ImageCmbAufbauten_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageCmbAufbauten.SelectedIndexChanged
        ' Same pattern as the floor-type combo: image by matching index, then the Ln,w handler is
        ' re-run.
        PicBox_SS_Aufbau.Image = ImageList_Aufbau.Images(ImageCmbAufbauten.SelectedIndex)
        Tbx_Schall_Ln_w_TextChanged(sender, e)

    End Sub
#End Region

#Region " Verbindungsmittel (Schubfugentab)"

#Region "Verbindungsmittel => Menüpunkt 'Extras (Schubfugentab)'"

    ' Kopiert die Verbinderanordnung von der linken zur rechten Hälfte der Schubfuge
    Private Sub Btn_Verbinder_Symmetrie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Verbinder_Symmetrie.Click

        ' Mirrors by position: with 4 regions NumUp04←01 and 03←02; with 5, NumUp05←01 and 04←02,
        ' and NumUp03 stays as the middle; with 10, NumUp10←01 through NumUp06←05. Indices 0 and 1
        ' copy nothing, yet Symmetrisch is still set below.
        Select Case Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex

            Case 2 'Aufteilung in zwei Teile

                NumUp04.Value = NumUp01.Value
                NumUp03.Value = NumUp02.Value

                ' Setting Value raises ValueChanged only when the number actually changes, so
                ' every region control is passed to NumUp01_ValueChanged explicitly as sender,
                ' unchanged ones included.
                Me.NumUp01_ValueChanged(NumUp01, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp02, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp03, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp04, New System.EventArgs())

            Case 3 'Aufteilung in drei Teile

                NumUp05.Value = NumUp01.Value
                NumUp04.Value = NumUp02.Value

                Me.NumUp01_ValueChanged(NumUp01, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp02, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp03, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp04, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp05, New System.EventArgs())

            Case 4 'Aufteilung in 5 Teile

                NumUp10.Value = NumUp01.Value
                NumUp09.Value = NumUp02.Value
                NumUp08.Value = NumUp03.Value
                NumUp07.Value = NumUp04.Value
                NumUp06.Value = NumUp05.Value


                Me.NumUp01_ValueChanged(NumUp01, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp02, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp03, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp04, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp05, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp06, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp07, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp08, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp09, New System.EventArgs())
                Me.NumUp01_ValueChanged(NumUp10, New System.EventArgs())

        End Select

        ' Set after all copies and handler calls, then the layout picture is repainted.
        HbvTraeger.Schubfuge.Symmetrisch = True
        PicBox_Verbinderanordnung.Refresh()


    End Sub


#End Region

#End Region

#Region " Deckenschenbtab"
#End Region

#Region " Ausgabe (GoutputTab)"

    Private Sub Btn_Schall_Publikation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Schall_Publikation.Click

        Try

            ' Opens the PDF with the application that Windows associates with it. A missing file
            ' or viewer ends in the message below.
            Process.Start(UserData_Dir & "\schall\VB_01_DIN_dt_CH_Hgg_1.08_Schallschutz.pdf")

        Catch ex As Exception

            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)

        End Try


    End Sub

    Private Sub Btn_Ausgabe_LogoLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Ausgabe_LogoLaden.Click

        ' Bitmap from a file keeps that file locked while the Bitmap lives; the same object is
        ' shared by the picture box and Firmenlogo.
        Dim OpenDialog As New OpenFileDialog
        Dim bmp As Bitmap

        ' Define file filter.
        OpenDialog.Filter = "Bitmap (*.bmp)|*.bmp|Jpeg (*.jpg)|*.jpg|Gif (*.gif)|*.gif|All (*.*)|*.*"
        OpenDialog.Title = "Logo"

        ' No Try here: a file that is not an image makes New Bitmap throw, and a failing write of
        ' config.xml propagates too.
        If OpenDialog.ShowDialog = DialogResult.OK Then


            bmp = New Bitmap(OpenDialog.FileName)


            PictureBox_Firmenlogo.Image = bmp
            Firmenlogo = bmp

            ' The path goes into the first row of the first config table and is saved right away,
            ' so the logo is remembered for later sessions.
            Configs.Tables(0).Rows(0).Item("logo_path") = OpenDialog.FileName
            Configs.WriteXml(UserData_Dir & "\config.xml")

        End If

    End Sub

    Private Sub Btn_Ausdruck_SeitenkopfLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Ausdruck_SeitenkopfLaden.Click
        Dim OpenDialog As New OpenFileDialog

        ' Define file filter.
        OpenDialog.Filter = "Richtext (*.rtf)|*.rtf|Text Dateien (*.txt)|*.txt"
        OpenDialog.Title = Sprache.String_Seitenkopf_laden

        If OpenDialog.ShowDialog = DialogResult.OK Then
            Try
                ' LoadFile(path) expects RTF, so choosing a plain .txt file raises an exception
                ' and shows the error message.
                RichTextBox_Seitenkopf.LoadFile(OpenDialog.FileName)
            Catch ex As Exception
                MsgBox(Sprache.EM_ErrorWhileLoadingCompanyDatas, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub

    Private Sub Btn_Ausdruck_SeitenkopfSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Ausdruck_SeitenkopfSpeichern.Click
        Dim SaveDialog As New SaveFileDialog

        ' Define file filter.
        SaveDialog.Filter = "Richtext (*.rtf)|*.rtf"
        SaveDialog.Title = Sprache.String_Seitenkopf_speichern

        MsgBox(Sprache.String_HinweisSeitenkopf, MsgBoxStyle.Information)

        SaveDialog.FileName = ExeDir & "\userdata\companyheader.rtf"

        If SaveDialog.ShowDialog = DialogResult.OK Then
            Try
                ' SaveFile(path) writes RTF, overwriting an existing file.
                RichTextBox_Seitenkopf.SaveFile(SaveDialog.FileName)
            Catch ex As Exception
                MsgBox(Sprache.EM_ErrorWhileSavingCompanyDatas, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ' Drucken des Ausdrucks
    Private Sub Btn_Ausdruck_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Ausdruck_Drucken.Click

        ' zuerst den Bemessungsnormstring neu setzen 
        Select Case HbvTraeger.Bemessungsnorm

            ' A norm outside these four cases leaves Normstring with its previous value.
            Case Enums.Bemessungsnormen.DIN1052_2004
                Normstring = "  DIN 1052:2008"
            Case Enums.Bemessungsnormen.EC5
                Normstring = "  EN 1995-1-1 (Eurocode 5)"
            Case Enums.Bemessungsnormen.SIA_265
                Normstring = "  SIA 265:2012"
            Case Enums.Bemessungsnormen.NTC_2008
                Normstring = "  NTC 2008"
        End Select

        ' Page unit and margins are set on the shared PrintSystem before the printout is built.
        PrintSystem.Graph.PageUnit = GraphicsUnit.Millimeter
        PrintSystem.PageSettings.LeftMargin = 35
        PrintSystem.PageSettings.RightMargin = 30
        PrintSystem.PageSettings.TopMargin = 40
        PrintSystem.PageSettings.BottomMargin = 80

        ' Projekt and Pos are refreshed from the text boxes before the printout is created.
        Projekt = Sprache.String_Projekt & Tbx_Ausdruck_Projekt.Text
        Pos = Tbx_Ausdruck_Position.Text


        ' The form itself is passed in, and printing starts at once.
        Dim Ausdr As New Ausdruck(Me)
        Ausdr.PrintToPaper()

    End Sub

    Private Sub Btn_BS_Nachweis_fuehren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_BS_Nachweis_fuehren.Click
        Call Brandschutznachweis()
    End Sub

#End Region

#Region " Elastomerlager"

#End Region

#Region " Empfehlungen"

    ''' <summary>
    ''' Each branch builds a display table with a blank-titled label column and two or three value
    ''' columns. Each label comes from the column of empfehlungen.xml named by Sprache.Sprache, and
    ''' each value from the source columns by position. The source table must exist, as Tables(name)
    ''' returns Nothing for an unknown name.
    ''' </summary>
    Private Sub Btn_EmpfehlungDurchbiegung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_EmpfehlungDurchbiegung.Click

        ' The recommendations are read into their own DataSet; the loaded config.xml data is never
        ' touched here.
        Dim empfehlungsDaten As New DataSet
        Dim empfehlungen As New DataSet


        Try
            ' If the file cannot be read, the handler stops after the message, and no dialog
            ' appears.
            empfehlungsDaten.ReadXml(UserData_Dir & "\empfehlungen.xml")
        Catch ex As Exception
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try


        Select Case Norm

            Case Enums.Bemessungsnormen.DIN1052_2004

                ' One 4-element Object array is reused for every row; Rows.Add copies its values
                ' into a new DataRow, so reuse does not alias rows.
                Dim row(3)

                ' Empfehlungen in temporäres dataset laden.
                empfehlungen.Tables.Add()
                empfehlungen.Tables(0).Columns.Add(" ")
                empfehlungen.Tables(0).Columns.Add("w Q,inst")
                empfehlungen.Tables(0).Columns.Add("w fin - w G,inst")
                empfehlungen.Tables(0).Columns.Add("w fin - w0")

                For Each r As DataRow In empfehlungsDaten.Tables("din_neu").Rows
                    row(0) = r(Sprache.Sprache)
                    row(1) = r(0)
                    row(2) = r(1)
                    row(3) = r(2)
                    empfehlungen.Tables(0).Rows.Add(row)
                Next

                ' Modal; Dispose runs only after the dialog is closed.
                Dim Dialog As New Dlg_Empfehlungen(empfehlungen.Tables(0))

                Dialog.ShowDialog()

                Dialog.Dispose()

            Case Enums.Bemessungsnormen.EC5

                Dim row(3)

                ' Empfehlungen in temporäres dataset laden.
                empfehlungen.Tables.Add()
                empfehlungen.Tables(0).Columns.Add(" ")
                empfehlungen.Tables(0).Columns.Add("w inst")
                empfehlungen.Tables(0).Columns.Add("w net,fin")
                empfehlungen.Tables(0).Columns.Add("w fin")

                For Each r As DataRow In empfehlungsDaten.Tables("ec").Rows
                    row(0) = r(Sprache.Sprache)
                    row(1) = r(0)
                    row(2) = r(1)
                    row(3) = r(2)
                    empfehlungen.Tables(0).Rows.Add(row)
                Next

                Dim Dialog As New Dlg_Empfehlungen(empfehlungen.Tables(0))

                Dialog.ShowDialog()

                Dialog.Dispose()


            Case Enums.Bemessungsnormen.SIA_265

                ' SIA has one value column fewer, so the array holds 3 elements to match the 3
                ' columns.
                Dim row(2)

                ' Empfehlungen in temporäres dataset laden.
                empfehlungen.Tables.Add()
                empfehlungen.Tables(0).Columns.Add(" ")
                empfehlungen.Tables(0).Columns.Add("w fin - w G,inst")
                empfehlungen.Tables(0).Columns.Add("w Q,fin")


                For Each r As DataRow In empfehlungsDaten.Tables("sia").Rows
                    row(0) = r(Sprache.Sprache)
                    row(1) = r(0)
                    row(2) = r(1)
                    empfehlungen.Tables(0).Rows.Add(row)
                Next

                Dim Dialog As New Dlg_Empfehlungen(empfehlungen.Tables(0))

                Dialog.ShowDialog()

                Dialog.Dispose()

            ' Every other norm, NTC_2008 included, reads the same "ec" table and columns as EC5.
            Case Else

                Dim row(3)

                ' Empfehlungen in temporäres dataset laden.
                empfehlungen.Tables.Add()
                empfehlungen.Tables(0).Columns.Add(" ")
                empfehlungen.Tables(0).Columns.Add("w inst")
                empfehlungen.Tables(0).Columns.Add("w net,fin")
                empfehlungen.Tables(0).Columns.Add("w fin")

                For Each r As DataRow In empfehlungsDaten.Tables("ec").Rows
                    row(0) = r(Sprache.Sprache)
                    row(1) = r(0)
                    row(2) = r(1)
                    row(3) = r(2)
                    empfehlungen.Tables(0).Rows.Add(row)
                Next

                Dim Dialog As New Dlg_Empfehlungen(empfehlungen.Tables(0))

                Dialog.ShowDialog()

                Dialog.Dispose()

        End Select


    End Sub

#End Region

End Class
