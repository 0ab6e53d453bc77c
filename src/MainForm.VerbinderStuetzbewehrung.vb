' Sizes the concrete slab over the support and sets its smeared stiffness for the composite
' girder. CalStuetzeBewehrung_ZustandI computes the required support reinforcement at each
' calculation point and stores it in ErfStuetzBew for the curve.
' Btn_Stuetzbewehrung_uebernehmen_Click turns the entered areas and ranges into the per-point
' arrays VorhStuetzBew, VorhZsStuetzbewehrung and VorhStatHoeheStuetzbewehrung. The iteration in
' Btn_Verbinderanordnung_Berechnung_Click reads those arrays to get cracked stiffnesses, so
' reinforcement must be applied before iterating. Flag_StuetzbewehrungBerechnet and
' Flag_IterationDone stop repeated runs, and editing Tbx_zs1 clears both.
Partial Public Class MainForm
   Inherits System.Windows.Forms.Form


#Region " Verbinderanordnung "

   ''' <summary>
   ''' Iterates until the per-point bending stiffness agrees with the stiffness the girder was last
   ''' calculated with, at both t0 and too, or until 31 passes have run. Each pass turns the current
   ''' concrete internal forces into cracked stiffnesses, smears them with the previous values, and
   ''' has RefreshHBV recalculate the girder.
   ''' </summary>
   Private Sub Btn_Verbinderanordnung_Berechnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Verbinderanordnung_Berechnung.Click
      'Berechnung der Plattensteifigkeit

      If Flag_IterationDone = True Then
         Exit Sub
      End If

      ' The plain arrays (EI_t0, EA_t0, EI_too, EA_too) hold the stiffness used in the previous
      ' pass, uncracked at the start. The _ist arrays hold this pass's stiffness from
      ' Get_Steifigkeit.
      Dim EI_t0(Rechenpunkte) As Double
      Dim EA_t0(Rechenpunkte) As Double

      Dim EI_t_ist(Rechenpunkte) As Double
      Dim EA_t_ist(Rechenpunkte) As Double

      Dim EI_too(Rechenpunkte) As Double
      Dim EA_too(Rechenpunkte) As Double

      Dim EI_too_ist(Rechenpunkte) As Double
      Dim EA_too_ist(Rechenpunkte) As Double

      Dim Delta_Iy_t(Rechenpunkte) As Double
      Dim Delta_Iy_too(Rechenpunkte) As Double

      Dim zs As Double

      Dim n As Integer = 0
      Dim konvergiert_t0 As Boolean = False
      Dim konvergiert_too As Boolean = False

      ' Progress window that shows the pass number; it is disposed on every exit path below.
      Dim IterationCounter As New IterationCounter
      IterationCounter.Text = Sprache.String_Iterationen
      IterationCounter.Show()
      IterationCounter.StartPosition = FormStartPosition.CenterScreen
      IterationCounter.TopLevel = True

      'Anfangswerte EI_t0(i), EA_t0(i) und EI_too(i) und EA_too(i) laden
      For i As Integer = 0 To Rechenpunkte

         ' Uncracked rectangle stiffness b·h³/12·E; for example b = 1000 and h = 200 give I =
         ' 1000·8e6/12 ≈ 6.67e8, scaled by E at t0.
         EI_t0(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke) ^ 3 / 12 * HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0)
         EA_t0(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke) * HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0)

         EI_too(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke) ^ 3 / 12 * HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too)
         EA_too(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke) * HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too)

         ' The effective section values start as the gross rectangle and are replaced after each
         ' pass by smeared stiffness divided by E.
         HbvTraeger.BetonPlatte.effIy_t0(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke ^ 3) / 12
         HbvTraeger.BetonPlatte.effA_t0(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke)

         HbvTraeger.BetonPlatte.effIy_too(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke ^ 3) / 12
         HbvTraeger.BetonPlatte.effA_too(i) = HbvTraeger.BetonPlatte.EffPlattenbreite * (HbvTraeger.BetonPlatte.Plattendicke)

      Next

      'Berechnung des EInflusses des Stahlbetons
      Do
         n += 1

         IterationCounter.Label.Text = n.ToString("000")
         IterationCounter.Refresh()


         For i As Integer = 0 To Rechenpunkte
            Dim nEd_t0, nEd_too, MEd_t0, MEd_too As Double



            'Schnittkräfte an der Stelle i herauslesen
            nEd_t0 = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Normalkraft_Beton
            ' The forces are read again from MassgebendeKombinationBeton on every pass, so
            ' whatever RefreshHBV updates there feeds the next stiffness values.
            nEd_too = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_too(i).Normalkraft_Beton
            MEd_t0 = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Moment_Beton
            MEd_too = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_too(i).Moment_Beton

            ' The position of the applied reinforcement measured from the slab mid-plane.
            ' VorhZsStuetzbewehrung holds zs1 where reinforcement was applied and 0 elsewhere,
            ' since the apply button resets it.
            zs = HbvTraeger.BetonPlatte.Plattendicke / 2 - HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i)


            'Steifigkeit am Ort i zum Zeitpunkt t0 berechnen
            EI_t_ist(i) = Get_Steifigkeit(HbvTraeger.BetonPlatte.EffPlattenbreite, _
                                           HbvTraeger.BetonPlatte.Plattendicke, _
                                              zs, _
                                              HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0), _
                                              0.7 * HbvTraeger.BetonPlatte.fctm, _
                                              HbvTraeger.BetonPlatte.VorhStuetzBew(i), _
                                              MEd_t0, _
                                              nEd_t0, _
                                              STEIFIGKEIT.BIEGUNG, _
                                              HbvTraeger.BetonPlatte.fcd)

            ' All four calls share the same section and reinforcement and differ only in the time
            ' point (E and forces) and in whether bending or axial stiffness is requested.
            EA_t_ist(i) = Get_Steifigkeit(HbvTraeger.BetonPlatte.EffPlattenbreite, _
                                           HbvTraeger.BetonPlatte.Plattendicke, _
                                              zs, _
                                              HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0), _
                                              0.7 * HbvTraeger.BetonPlatte.fctm, _
                                              HbvTraeger.BetonPlatte.VorhStuetzBew(i), _
                                              MEd_t0, _
                                              nEd_t0, _
                                              STEIFIGKEIT.DEHNUNG, _
                                              HbvTraeger.BetonPlatte.fcd)

            'Steifigkeit am Ort i zum Zeitpunkt tend berechnen
            EI_too_ist(i) = Get_Steifigkeit(HbvTraeger.BetonPlatte.EffPlattenbreite, _
                                            HbvTraeger.BetonPlatte.Plattendicke, _
                                               zs, _
                                               HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too), _
                                               0.7 * HbvTraeger.BetonPlatte.fctm, _
                                               HbvTraeger.BetonPlatte.VorhStuetzBew(i), _
                                               MEd_too, _
                                               nEd_too, _
                                               STEIFIGKEIT.BIEGUNG, _
                                               HbvTraeger.BetonPlatte.fcd)

            EA_too_ist(i) = Get_Steifigkeit(HbvTraeger.BetonPlatte.EffPlattenbreite, _
                                             HbvTraeger.BetonPlatte.Plattendicke, _
                                                zs, _
                                                HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too), _
                                                0.7 * HbvTraeger.BetonPlatte.fctm, _
                                                HbvTraeger.BetonPlatte.VorhStuetzBew(i), _
                                                MEd_too, _
                                                nEd_too, _
                                                STEIFIGKEIT.DEHNUNG, _
                                                HbvTraeger.BetonPlatte.fcd)

            ' A zero stiffness stops the whole calculation. x converts the point index to a span
            ' position: with Stuetzweite 10000 and Rechenpunkte 100, i = 25 gives 25·100/1000 =
            ' 2.50 m in the message.
            If EI_t_ist(i) = 0 Or EI_too_ist(i) = 0 Or EA_t_ist(i) = 0 Or EA_too_ist(i) = 0 Then

               Dim x As Single = i * (HbvTraeger.Stuetzweite / Rechenpunkte) / 1000
               MsgBox(Sprache.EM_Stuetzbewehrung & " x = " & x.ToString("0.00") & " m", MsgBoxStyle.Information)
               ' Leaving here does not set Flag_IterationDone, so the button can be pressed again
               ' after the reinforcement is changed.
               IterationCounter.Dispose()
               Exit Sub

            End If

            ' Zustand 2 (cracked) where Get_Steifigkeit took its cracked branch, i.e. the secant
            ' stiffness is below the uncracked E·I.
            HbvTraeger.BetonPlatte.Zustand(i) = If(EI_t_ist(i) < HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0) * HbvTraeger.BetonPlatte.PlattenTraegheit_Iy _
                                                   Or EI_too_ist(i) < HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too) * HbvTraeger.BetonPlatte.PlattenTraegheit_Iy, 2, 1)

            'Delta Steifigkeit Plattenberechnung ÷ Steifigkeit ungerissen
            Delta_Iy_t(i) = EI_t_ist(i) / EI_t0(i)
            ' Ratio of this pass's stiffness to the stiffness used before the pass (uncracked on
            ' pass 1, smeared afterwards); values near 1 mean the stiffness no longer changes.
            Delta_Iy_too(i) = EI_too_ist(i) / EI_too(i)

            'Mittelung der Steifigkeiten (Verschmierung)
            HbvTraeger.BetonPlatte.BiegeSteifigkeit_t0(i) = (EI_t_ist(i) + 7 * EI_t0(i)) / 8
            ' Smearing weights the new value by 1/8 and the previous value by 7/8. For example,
            ' EI_ist = 0.5·EI gives (0.5 + 7)/8 = 0.9375·EI, so the stiffness moves slowly and the
            ' loop does not jump between states.
            HbvTraeger.BetonPlatte.BiegeSteifigkeit_too(i) = (EI_too_ist(i) + 7 * EI_too(i)) / 8

            HbvTraeger.BetonPlatte.DehnSteifigkeit_t0(i) = (EA_t_ist(i) + 7 * EA_t0(i)) / 8
            HbvTraeger.BetonPlatte.DehnSteifigkeit_too(i) = (EA_too_ist(i) + 7 * EA_too(i)) / 8

            ' Dividing by the matching E gives effective Iy and A values that are consistent with
            ' the smeared stiffness.
            HbvTraeger.BetonPlatte.effIy_t0(i) = HbvTraeger.BetonPlatte.BiegeSteifigkeit_t0(i) / HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0)
            HbvTraeger.BetonPlatte.effIy_too(i) = HbvTraeger.BetonPlatte.BiegeSteifigkeit_too(i) / HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too)

            HbvTraeger.BetonPlatte.effA_t0(i) = HbvTraeger.BetonPlatte.DehnSteifigkeit_t0(i) / HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.t0)
            HbvTraeger.BetonPlatte.effA_too(i) = HbvTraeger.BetonPlatte.DehnSteifigkeit_too(i) / HbvTraeger.BetonPlatte.E(Enums.Zeitpunkt.too)

         Next

         'Neuberechnung der mit verschmierten Steifigkeiten
         RefreshHBV()

         ' White background marks the shear diagram as recalculated; a change to zs1 turns it
         ' yellow again.
         PicBox_Schubdeckung.BackColor = Color.White
         PicBox_Schubdeckung.Refresh()

         'Test ob die Steifigkeit genau genug ist
         For i As Integer = 0 To Rechenpunkte

            'Test auf Biegesteifigkeit zum Zeitpunkt t0
            If Delta_Iy_t(i) < 0.96 Or Delta_Iy_t(i) > 1.04 Then
               ' Points are scanned in order, and the scan stops at the first point whose ratio is
               ' outside 0.96–1.04. Both flags must be True for the Do loop to end.
               konvergiert_t0 = False
               Exit For
            Else
               konvergiert_t0 = True
            End If

            'Test auf Biegesteifigkeit zum Zeitpunkt too
            If Delta_Iy_too(i) < 0.96 Or Delta_Iy_too(i) > 1.04 Then
               konvergiert_too = False
               Exit For
            Else
               konvergiert_too = True
            End If

         Next

         'Neue Startwerte herauslesen
         For i As Integer = 0 To Rechenpunkte
            ' The smeared values become the reference for the next pass's ratio and smearing.
            EI_t0(i) = HbvTraeger.BetonPlatte.BiegeSteifigkeit_t0(i)
            EI_too(i) = HbvTraeger.BetonPlatte.BiegeSteifigkeit_too(i)

            EA_t0(i) = HbvTraeger.BetonPlatte.DehnSteifigkeit_t0(i)
            EA_too(i) = HbvTraeger.BetonPlatte.DehnSteifigkeit_too(i)
         Next

      Loop Until konvergiert_t0 = True And konvergiert_too = True Or n > 30

      ' Reached either through convergence or after pass 31; both cases show the same smiley and
      ' set the flag.
      IterationCounter.Dispose()
      Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(0)
      Flag_IterationDone = True

   End Sub

#End Region


#Region " Stuetzbewehrung_Zustand I "

   ''' <summary>
   ''' For each point, sizes the slab with StbBem.Berechnen_EC2 for the absolute internal forces at
   ''' t0 and at too. The larger As1 of the two becomes the required area, but only where the t0
   ''' moment is negative or the t0 normal force is positive; other points get 0.
   ''' </summary>
   Private Sub CalStuetzeBewehrung_ZustandI()
      'Berechnung der erforderlichen Stützbewehrung

      If Flag_StuetzbewehrungBerechnet = True Then
         Exit Sub
      End If

      Dim erfAs(Rechenpunkte) As Double
      Dim zs As Double


      ' The comparisons below throw on empty or non-numeric text.
      If Not IsNumeric(Tbx_zs1.Text) Then
         MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
         Exit Sub
      End If
      'Fehlermeldung wenn Zustand I sein soll aber sine negative Risshöhe eingegeben wird
      If Tbx_zs1.Text < 0 Then Tbx_zs1.Text = (0).ToString("0.0")
      ' Clamps zs1 to 0…h/2 by rewriting the text. That fires Tbx_zs1_TextChanged_1, which marks
      ' the iteration as not done and colours the button orange.
      If Tbx_zs1.Text > HbvTraeger.BetonPlatte.Plattendicke / 2 Then Tbx_zs1.Text = (HbvTraeger.BetonPlatte.Plattendicke / 2).ToString("0.0")

      'ist der eingegebene Wert für zs um zs1 aus der Plattenmitte verschoben. 
      zs = Tbx_zs1.Text
      ' Depth of the reinforcement from the slab edge: for h = 200 and zs1 = 70, Lp = 100 + 70 =
      ' 170.
      Dim Lp As Double = HbvTraeger.BetonPlatte.Plattendicke / 2 + zs

      ' Separate design objects for t0 and too, each keeping its own results for the As1
      ' comparison below.
      Dim b As New StbBem(HbvTraeger.BetonPlatte.EffPlattenbreite, _
                          HbvTraeger.BetonPlatte.Plattendicke, _
                          HbvTraeger.BetonPlatte.fck, _
                                   Lp)

      Dim btoo As New StbBem(HbvTraeger.BetonPlatte.EffPlattenbreite, _
                             HbvTraeger.BetonPlatte.Plattendicke, _
                             HbvTraeger.BetonPlatte.fck, _
                             Lp)

      Dim MEd_t0, MEd_too, nEd_t0, nEd_too As Double
      For i As Integer = 0 To Rechenpunkte
         MEd_t0 = Math.Abs(HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Moment_Beton)
         nEd_t0 = Math.Abs(HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Normalkraft_Beton)

         b.MEd = MEd_t0
         b.NEd = nEd_t0

         b.Berechnen_EC2()

         ' Leaving here stores no ErfStuetzBew and leaves Flag_StuetzbewehrungBerechnet False, so
         ' the previous curve stays and the button stays orange.
         If b.Druckbewehrung_erforderlich Then Exit Sub

         MEd_too = Math.Abs(HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_too(i).Moment_Beton)
         nEd_too = Math.Abs(HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_too(i).Normalkraft_Beton)


         btoo.MEd = MEd_too
         btoo.NEd = nEd_too

         btoo.Berechnen_EC2()

         If btoo.Druckbewehrung_erforderlich Then Exit Sub

         If HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Moment_Beton < 0 _
            Or HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(i).Normalkraft_Beton > 0 Then

            ' The CSng conversion and Math.Abs store the area as a non-negative single-precision
            ' value.
            erfAs(i) = Math.Max(Math.Abs(CSng(b.As1)), Math.Abs(CSng(btoo.As1)))

         Else

            erfAs(i) = 0

         End If

      Next

      ' The whole array is replaced only after every point has been designed successfully.
      HbvTraeger.BetonPlatte.ErfStuetzBew = erfAs
      Flag_StuetzbewehrungBerechnet = True

   End Sub

   ''' <summary>
   ''' ResetSteifigkeit runs before the design, and the curve is redrawn from ErfStuetzBew whether
   ''' or not the design completed. UnitFactor 100 matches the ×100 scaling used when areas are
   ''' applied.
   ''' </summary>
   Private Sub ZustandI_Btn_Berechnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZustandI_Btn_Berechnung.Click

      HbvTraeger.ResetSteifigkeit()

      CalStuetzeBewehrung_ZustandI()
      CurveErfAs.CurveRange = HbvTraeger.Stuetzweite
      CurveErfAs.UnitFactor = 100
      CurveErfAs.Curve = HbvTraeger.BetonPlatte.ErfStuetzBew
      CurveErfAs.CalcTurningPoints()
      CurveErfAs.PicBoxCurve.Refresh()

      ' Takes the colour of the other button, clearing the orange set when zs1 changes, once the
      ' reinforcement is calculated.
      If Flag_StuetzbewehrungBerechnet Then ZustandI_Btn_Berechnung.BackColor = Btn_Stuetzbewehrung_As_uebernehmen.BackColor
   End Sub

   ''' <summary>
   ''' Builds the applied reinforcement from two ranges given in metres along the span. Where the
   ''' ranges overlap, each point keeps the larger area. Both ranges use zs1 as their position from
   ''' the mid-plane.
   ''' </summary>
   Private Sub Btn_Stuetzbewehrung_uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Stuetzbewehrung_As_uebernehmen.Click

      If FlagInitialized = True Then

         Dim StuetzweiteProRechenpoint As Double = HbvTraeger.Stuetzweite / Rechenpunkte

         Dim As1, As2 As Single
         Dim As1von, As1bis, As2von, As2bis As Integer

         'reset der Stützbewehrung 
         For x As Integer = 0 To Rechenpunkte
            ' Clearing first means points outside both ranges end up with no reinforcement and zs
            ' = 0.
            HbvTraeger.BetonPlatte.VorhStuetzBew(x) = 0
            HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(x) = 0
            HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(x) = 0
         Next


         If IsNumeric(Tbx_Stuetzbewehrung_As1.Text) AndAlso IsNumeric(Tbx_zs1.Text) Then
            As1 = Math.Max(0, CSng(Tbx_Stuetzbewehrung_As1.Text))
         Else
            MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            Exit Sub
         End If

         If IsNumeric(Tbx_Stuetzbewehrung_As2.Text) Then
            As2 = Math.Max(0, CSng(Tbx_Stuetzbewehrung_As1.Text))
         Else
            MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            Exit Sub
         End If

         If IsNumeric(Tbx_Stuetzbewehrung_As1von.Text) Then
            ' Converts metres to a point index: with Stuetzweite 10000 and Rechenpunkte 100 there
            ' are 100 per point, so 2.5 m gives 2500/100 = 25. The assignment to Integer rounds
            ' the result.
            As1von = Tbx_Stuetzbewehrung_As1von.Text * 1000 / StuetzweiteProRechenpoint
         Else
            MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            Exit Sub
         End If

         If IsNumeric(Tbx_Stuetzbewehrung_As1bis.Text) Then
            As1bis = Tbx_Stuetzbewehrung_As1bis.Text * 1000 / StuetzweiteProRechenpoint
         Else
            MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            Exit Sub
         End If

         If IsNumeric(Tbx_Stuetzbewehrung_As2von.Text) Then
            As2von = Tbx_Stuetzbewehrung_As2von.Text * 1000 / StuetzweiteProRechenpoint
         Else
            MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            Exit Sub
         End If

         If IsNumeric(Tbx_Stuetzbewehrung_As2bis.Text) Then
            As2bis = Tbx_Stuetzbewehrung_As2bis.Text * 1000 / StuetzweiteProRechenpoint
         Else
            MsgBox(Sprache.EM_NotNumeric, MsgBoxStyle.Information)
            Exit Sub
         End If

         ' Only the outer ends are clamped to 0…Rechenpunkte; when von is larger than bis, the
         ' loop does not run.
         If As1von < 0 Then As1von = 0
         If As1bis > Rechenpunkte Then As1bis = Rechenpunkte
         If As2von < 0 Then As2von = 0
         If As2bis > Rechenpunkte Then As2bis = Rechenpunkte

         For i As Integer = As1von To As1bis

            ' Stored area is the entered value ×100; the comparison keeps an already larger value
            ' where the ranges overlap.
            If HbvTraeger.BetonPlatte.VorhStuetzBew(i) < CSng(Tbx_Stuetzbewehrung_As1.Text) * 100 Then
               HbvTraeger.BetonPlatte.VorhStuetzBew(i) = CSng(Tbx_Stuetzbewehrung_As1.Text) * 100
               HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i) = CSng(Tbx_zs1.Text)
               ' Static depth h/2 + zs1, the same depth Lp used in CalStuetzeBewehrung_ZustandI.
               HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(i) = (CSng(HbvTraeger.BetonPlatte.Plattendicke / 2) + CSng(Tbx_zs1.Text))
            End If

         Next

         For i As Integer = As2von To As2bis

            If HbvTraeger.BetonPlatte.VorhStuetzBew(i) < CSng(Tbx_Stuetzbewehrung_As2.Text) * 100 Then
               HbvTraeger.BetonPlatte.VorhStuetzBew(i) = CSng(Tbx_Stuetzbewehrung_As2.Text) * 100
               HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i) = CSng(Tbx_zs1.Text)
               HbvTraeger.BetonPlatte.VorhStatHoeheStuetzbewehrung(i) = CSng(HbvTraeger.BetonPlatte.Plattendicke / 2) + CSng(Tbx_zs1.Text)
            End If

         Next


         ' Draws the applied reinforcement as the coverage line over the required curve.
         CurveErfAs.Deckungslinie = HbvTraeger.BetonPlatte.VorhStuetzBew
         CurveErfAs.Refresh() 'Infolinie aktualisieren

         Flag_StuetzbewehrungGesetzt = True

      End If

      ' Runs after the ranges are applied, and also when FlagInitialized is False. The input-error
      ' exits above return before reaching it.
      AktualisiereVerbinder()


      Flag_StuetzbewehrungGesetzt = True


   End Sub

   ''' <summary>
   ''' Each of these four buttons copies the position currently shown by Tracker_Stuetzbewehrung
   ''' into the matching range box.
   ''' </summary>
   Private Sub Btn_Stuetzbewehrung_PosUebernehmen_As1von_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Stuetzbewehrung_PosUebernehmen_As1von.Click

      'wert von position in die textbox As1von übernehmen 
      Tbx_Stuetzbewehrung_As1von.Text = Tracker_Stuetzbewehrung.Tbx_Position.Text
   End Sub

   Private Sub Btn_Stuetzbewehrung_PosUebernehmen_As1bis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Stuetzbewehrung_PosUebernehmen_As1bis.Click

      'wert von position in die textbox As1bis übernehmen 
      Tbx_Stuetzbewehrung_As1bis.Text = Tracker_Stuetzbewehrung.Tbx_Position.Text
   End Sub

   Private Sub Btn_Stuetzbewehrung_PosUebernehmen_As2von_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Stuetzbewehrung_PosUebernehmen_As2von.Click

      'wert von position in die textbox As2von übernehmen 
      Tbx_Stuetzbewehrung_As2von.Text = Tracker_Stuetzbewehrung.Tbx_Position.Text
   End Sub

   Private Sub Btn_Stuetzbewehrung_PosUebernehmen_As2bis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Stuetzbewehrung_PosUebernehmen_As2bis.Click

      'wert von position in die textbox As2bis übernehmen 
      Tbx_Stuetzbewehrung_As2bis.Text = Tracker_Stuetzbewehrung.Tbx_Position.Text
   End Sub

   ''' <summary>
   ''' A new zs1 makes the required reinforcement and the converged stiffness outdated. The flags
   ''' are cleared and the orange button, yellow shear diagram and second smiley show that both must
   ''' be rerun. Changes before initialisation are ignored.
   ''' </summary>
   Private Sub Tbx_zs1_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tbx_zs1.TextChanged
      If FlagInitialized = False Then Exit Sub

      Flag_StuetzbewehrungBerechnet = False
      ZustandI_Btn_Berechnung.BackColor = Color.Orange

      PicBox_Schubdeckung.BackColor = Color.Yellow
      Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
      Flag_IterationDone = False


   End Sub


#End Region


#Region "Updater"

   ''' <summary>
   ''' Shows the update dialog modally with the localised message.
   ''' </summary>
   Private Sub Btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_update.Click
      Dim Updater As New Frm_UpDate
      Updater.StartPosition = FormStartPosition.CenterScreen
      Updater.Lbl_Updatetext.Text = Sprache.Msg_Update
      Updater.ShowDialog()

   End Sub


#End Region



End Class
