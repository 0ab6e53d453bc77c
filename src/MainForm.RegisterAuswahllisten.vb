' Event handlers of the main form that copy the user's selections into HbvTraeger and refresh the
' affected displays. HbvTraeger covers the timber beam, the concrete slab, the shear joint and the
' connector. Most handlers first check FlagInitialized, so events raised while the form is still
' being filled do nothing. After a change, a single-span beam is recalculated at once through
' RefreshHBV. A multi-span beam instead gets its shear-coverage picture painted yellow, the
' iteration picture set to smiley image 1 and Flag_IterationDone cleared, until the iteration is
' run again. Setting a SelectedIndex in code raises that box's own handler, so the
' material-standard handlers pass their first entry on to the strength-class handlers.
Imports System.Globalization

Partial Public Class MainForm
    Inherits Form

    ' ======================================================
#Region "Normgerechter Einbau (19.3) der Verbinder"
    ' ====================================================== 

    ''' <summary>
    ''' Aktualisiert (reisst neu auf), wenn der Tabstop vom Reiter "Tragwerk" zur Tragfähigkeit wechselt!
    ''' Die Tragfähigkeitsboxen müssen hier refresht werden, weil diese durch die Reiter "Gebrauchstauglichkeit" und "Stahlbeton" für die anderen Nachweise überdeckt werden
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TabPage_Tragfaehigkeit_Enter(sender As Object, e As EventArgs)
        ' die Tragfähigkeitsboxen refreshen
        SetTragfaehigkeitsBoxen()

        ' EtaPanels refreshen
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Value = Me.HbvTraeger.MaxEtaRand_too * 100
        ' The utilisation ratios are stored as fractions and shown as percentages (0.85 becomes
        ' 85). Refresh forces a redraw, because the panels may have been covered by another tab
        ' page.
        Me.EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Value = Me.HbvTraeger.MaxEtaSchub_t0 * 100
        Me.EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
    End Sub

    Private Sub TabPage_Verbinderanordnung_Leave(sender As Object, e As System.EventArgs) Handles TabPage_Verbinderanordnung.Leave
    End Sub

    ''' <summary>
    ''' Rebuilds the deflection list and the check labels each time the tab is entered. Clearing the
    ''' items first keeps entries from being added again on every visit.
    ''' </summary>
    Private Sub TabPage_Gebrauchstauglichkeit_Enter(sender As Object, e As EventArgs)
        ' Inhalt aufräumen
        ComboBox_Durchbiegungsanteile.Items.Clear()
        ' The format "0" rounds to a whole number, so 123.6 is shown as 124.
        tbx_Flaechenmasse.Text = Me.HbvTraeger.QuasistaendingeMasse.ToString("0")

        ' Results of an earlier vibration check are blanked so that they are not shown for the
        ' current input.
        Lbl_Schwingungen_NachweisOK.Visible = False
        Tbx_Sondernachweis1.Text = ""
        Tbx_Sondernachweis2.Text = ""
        Tbx_Eigenfrequenz.Text = ""
        Tbx_DurchbiegungSchwingung.Text = ""

        ' Each design standard adds its entries in its own order, and the SelectedIndex inside
        ' each branch points into that order. Reordering the Add calls therefore also means
        ' changing the index.
        Select Case Me.Norm
            Case Enums.Bemessungsnormen.DIN1052_2004
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,fin")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,rare - W,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,perm + W,0")
                ' Index 2 is the third entry added in this branch, "w,Q,inst,perm".
                ComboBox_Durchbiegungsanteile.SelectedIndex = 2 'w,Q,inst,perm

                Lbl_Durchbiegungsnachweis_Feld1.Text = "w,Q,inst,rare"
                Lbl_Durchbiegungsnachweis_Feld2.Text = "w,fin,rare - w,G,inst"
                Lbl_Durchbiegungsnachweis_Feld3.Text = "w,fin,perm + w0"
                ' Only DIN uses a third deflection check. The other branches hide label 3 and
                ' panel 3, and this branch shows them again when the user switches back.
                Lbl_Durchbiegungsnachweis_Feld3.Visible = True

                EtaPanel_Durchbiegungsnachweis1.Enabled = True
                EtaPanel_Durchbiegungsnachweis2.Enabled = True
                EtaPanel_Durchbiegungsnachweis3.Enabled = True
                EtaPanel_Durchbiegungsnachweis3.Visible = True

            Case Enums.Bemessungsnormen.SIA_265
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,fin")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,rare - w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,perm")
                ' Index 5 is the sixth entry of the SIA list, "w,Q,fin,perm".
                ComboBox_Durchbiegungsanteile.SelectedIndex = 5 'w,Q,fin,perm

                Lbl_Durchbiegungsnachweis_Feld1.Text = "w,fin,rare - w,G,inst"
                Lbl_Durchbiegungsnachweis_Feld2.Text = "w,fin,perm"
                Lbl_Durchbiegungsnachweis_Feld3.Text = ""
                Lbl_Durchbiegungsnachweis_Feld3.Visible = False

                EtaPanel_Durchbiegungsnachweis1.Enabled = True
                EtaPanel_Durchbiegungsnachweis2.Enabled = True
                EtaPanel_Durchbiegungsnachweis3.Visible = False

            Case Else ' Eurocode
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,fin")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,net,fin,perm")
                ' Index 5 is the sixth entry of the Eurocode list, "w,fin,perm".
                ComboBox_Durchbiegungsanteile.SelectedIndex = 5 'w,fin,perm

                Lbl_Durchbiegungsnachweis_Feld1.Text = "w,inst,rare"
                Lbl_Durchbiegungsnachweis_Feld2.Text = "w,net,fin,perm"
                Lbl_Durchbiegungsnachweis_Feld3.Text = ""
                Lbl_Durchbiegungsnachweis_Feld3.Visible = False

                EtaPanel_Durchbiegungsnachweis1.Enabled = True
                EtaPanel_Durchbiegungsnachweis2.Enabled = True
                EtaPanel_Durchbiegungsnachweis3.Visible = False
        End Select
    End Sub

#End Region


    ' ======================================================
#Region "Stahlbeton"
    ' ====================================================== 

    Private Sub TabPage_Stahlbeton_Enter(sender As Object, e As EventArgs)
        ' Stahlbetonplatte initialisieren
        Me.Lbl_Stb_Festigkeitsklasse.Text = Me.HbvTraeger.BetonPlatte.Festigkeitsklasse
        ' The slab's strength class and fck are shown as stored in BetonPlatte, with ToString
        ' using the current culture.
        Me.Lbl_Stb_DruckfestigkeitBeton.Text = Me.HbvTraeger.BetonPlatte.fck.ToString

        ' The slab properties are read from the boxes only after initialisation, because before
        ' that the boxes may hold nothing convertible.
        If (FlagInitialized) Then
            ' CType from String to Double uses the current culture and throws InvalidCastException
            ' on non-numeric text.
            Me.HbvTraeger.BetonPlatte.Betondeckung = CType(Cbx_Stb_Betondeckung.Text, Double)
            Me.HbvTraeger.BetonPlatte.Stabdurchmesser_laengs = CType(Cbx_Stb_StabdurchmesserLaengs.Text, Double)
            ' The spacing box value is multiplied by 10, as the slab thickness is below, so 15
            ' becomes 150.
            Me.HbvTraeger.BetonPlatte.Stababstand_laengs = Parsing.ParseDbl(Me.Tbx_Stb_StababstandLaengs.Text) * 10
            ' The chosen longitudinal bar diameter is mirrored into a separate text box.
            Me.Tbx_Stb_DurchmesserLaengsbewehrung.Text = Cbx_Stb_StabdurchmesserLaengs.Text
            Me.HbvTraeger.BetonPlatte.Stabdurchmesser_quer = CType(Cbx_Stb_StabdurchmesserQuer.Text, Double)
            Me.HbvTraeger.BetonPlatte.Stababstand_quer = Parsing.ParseDbl(Me.Tbx_Stb_StababstandQuer.Text) * 10

            ' The reinforced-concrete check is recalculated only after all six slab properties are
            ' set, so it never sees a half-updated slab.
            Me.RefreshStahlbetonNachweis()
        End If
    End Sub

    ''' <summary>
    ''' Begrenzt die Werte der NumericUpDown-Felder auf 80 bis Max-Vb-Abstand des gewählten Verbindertyps
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub NumUp01_ValueChanged(sender As Object, e As EventArgs) Handles NumUp01.ValueChanged, NumUp02.ValueChanged, NumUp03.ValueChanged, NumUp04.ValueChanged, NumUp05.ValueChanged, NumUp06.ValueChanged, NumUp07.ValueChanged, NumUp08.ValueChanged, NumUp09.ValueChanged, NumUp10.ValueChanged

        ' Ten slots, one per region of the shear joint, whatever number of regions is selected.
        Dim VB_arr As Double()
        VB_arr = New Double(9) {}
        Dim numUp As NumericUpDown
        ' All ten boxes share this handler, and sender tells which one changed.
        numUp = CType(sender, NumericUpDown)

        If Me.FlagInitialized Then
            ' On non-numeric text the focus goes back to the box, but the code below still runs
            ' with the box's current Value.
            If Not IsNumeric(numUp.Text) Then
                numUp.Focus()
            End If

            ' die Werte überprüfen, muss größer 80 und kleiner/gleich dem zulässigen max. Abstand (von TabPage_Tragwerk) sein
            If numUp.Value > Me.HbvTraeger.Schubfuge.MaxVBAbstand Then
                ' Setting Value here raises ValueChanged again. The nested run finds the value in
                ' range and does the full update, and the outer run then repeats it with the same
                ' value.
                numUp.Value = CDec(Me.HbvTraeger.Schubfuge.MaxVBAbstand)
            End If

            ' The upper bound is checked first, so if MaxVBAbstand were below _minAbstand the
            ' minimum would win.
            If numUp.Value < Schubfuge._minAbstand Then
                numUp.Value = Schubfuge._minAbstand
            End If

            ' -------------------------------------------------------------------------
            ' jeden Verbinderabstand in der Array "zwischenspeichern"
            ' -------------------------------------------------------------------------
            ' VB_arr wird auf den Schubfugen-Array von HbvTraeger weitergegeben- und bestimmt dort die Verbinderanordnung
            Select Case Me.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex
                ' One region means NumUp01 fills all ten slots. The other cases map the visible
                ' boxes onto the ten slots: case 1 gives two halves of five, case 3 gives five
                ' pairs, and the last case gives one box per slot.
                Case 0
                    VB_arr(0) = CType(Me.NumUp01.Value, Double)
                    VB_arr(1) = CType(Me.NumUp01.Value, Double)
                    VB_arr(2) = CType(Me.NumUp01.Value, Double)
                    VB_arr(3) = CType(Me.NumUp01.Value, Double)
                    VB_arr(4) = CType(Me.NumUp01.Value, Double)
                    VB_arr(5) = CType(Me.NumUp01.Value, Double)
                    VB_arr(6) = CType(Me.NumUp01.Value, Double)
                    VB_arr(7) = CType(Me.NumUp01.Value, Double)
                    VB_arr(8) = CType(Me.NumUp01.Value, Double)
                    VB_arr(9) = CType(Me.NumUp01.Value, Double)
                Case 1
                    VB_arr(0) = CType(Me.NumUp01.Value, Double)
                    VB_arr(1) = CType(Me.NumUp01.Value, Double)
                    VB_arr(2) = CType(Me.NumUp01.Value, Double)
                    VB_arr(3) = CType(Me.NumUp01.Value, Double)
                    VB_arr(4) = CType(Me.NumUp01.Value, Double)
                    VB_arr(5) = CType(Me.NumUp02.Value, Double)
                    VB_arr(6) = CType(Me.NumUp02.Value, Double)
                    VB_arr(7) = CType(Me.NumUp02.Value, Double)
                    VB_arr(8) = CType(Me.NumUp02.Value, Double)
                    VB_arr(9) = CType(Me.NumUp02.Value, Double)
                ' Four boxes fill the slots as 2/3/3/2. For example, 100, 150, 150, 100 gives
                ' 100,100,150,150,150,150,150,150,100,100.
                Case 2
                    VB_arr(0) = CType(Me.NumUp01.Value, Double)
                    VB_arr(1) = CType(Me.NumUp01.Value, Double)
                    VB_arr(2) = CType(Me.NumUp02.Value, Double)
                    VB_arr(3) = CType(Me.NumUp02.Value, Double)
                    VB_arr(4) = CType(Me.NumUp02.Value, Double)
                    VB_arr(5) = CType(Me.NumUp03.Value, Double)
                    VB_arr(6) = CType(Me.NumUp03.Value, Double)
                    VB_arr(7) = CType(Me.NumUp03.Value, Double)
                    VB_arr(8) = CType(Me.NumUp04.Value, Double)
                    VB_arr(9) = CType(Me.NumUp04.Value, Double)
                Case 3
                    VB_arr(0) = CType(Me.NumUp01.Value, Double)
                    VB_arr(1) = CType(Me.NumUp01.Value, Double)
                    VB_arr(2) = CType(Me.NumUp02.Value, Double)
                    VB_arr(3) = CType(Me.NumUp02.Value, Double)
                    VB_arr(4) = CType(Me.NumUp03.Value, Double)
                    VB_arr(5) = CType(Me.NumUp03.Value, Double)
                    VB_arr(6) = CType(Me.NumUp04.Value, Double)
                    VB_arr(7) = CType(Me.NumUp04.Value, Double)
                    VB_arr(8) = CType(Me.NumUp05.Value, Double)
                    VB_arr(9) = CType(Me.NumUp05.Value, Double)
                Case Else ' 10 Bereiche
                    VB_arr(0) = CType(Me.NumUp01.Value, Double)
                    VB_arr(1) = CType(Me.NumUp02.Value, Double)
                    VB_arr(2) = CType(Me.NumUp03.Value, Double)
                    VB_arr(3) = CType(Me.NumUp04.Value, Double)
                    VB_arr(4) = CType(Me.NumUp05.Value, Double)
                    VB_arr(5) = CType(Me.NumUp06.Value, Double)
                    VB_arr(6) = CType(Me.NumUp07.Value, Double)
                    VB_arr(7) = CType(Me.NumUp08.Value, Double)
                    VB_arr(8) = CType(Me.NumUp09.Value, Double)
                    VB_arr(9) = CType(Me.NumUp10.Value, Double)
            End Select

            ' 2-feldträger - diff Abstände an beiden traegerhaelften - nicht gespiegelt
            Me.HbvTraeger.Schubfuge.Symmetrisch = False

            ' A new array is built on every call, so the array handed to the shear joint is not
            ' reused by this handler.
            Me.HbvTraeger.Schubfuge.VB_Anordnung = VB_arr

            ' Only a single-span beam is recalculated right away. A multi-span result is marked as
            ' out of date instead, because it needs the iteration.
            If Me.HbvTraeger.Einfeldtraeger Then
                Me.RefreshHBV()
            Else
                ' die Schubdeckung ist ab nun ungültig, deshalb gelb markieren
                Me.PicBox_Schubdeckung.BackColor = Color.Yellow
                ' Image 1 of the smiley list, together with the cleared flag, shows that the
                ' iteration has to be repeated.
                Me.Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Me.Flag_IterationDone = False
            End If

            Me.PicBox_Verbinderanordnung.Refresh()
            Me.PicBox_Schubdeckung.Refresh()

            ' Listview für Ergebnisse löschen
            Me.ListViewPrintGGT.Items.Clear()
            Me.ListViewPrintGZT.Items.Clear()
            ' The print element collections are cleared together with their list views, so no
            ' result printed from them belongs to the old spacing.
            Me.PrintElementeGGT.Clear()
            Me.PrintElementeGZT.Clear()
        Else
            Exit Sub
        End If
    End Sub

#End Region


    '------------------------------------------------------------------
    '
    '   Das Programm wurde aufgeteilt in Tab-Pages.
    '
    '   Reihenfolge: 
    '       1) Start:                   Allgemeine Daten zum Bauteil
    '       2) Baustoffeigenschaften:   Festigkeitsklassen
    '       3) Belastungen:             Spannweiten und äußere Lasten
    '       4) Trägerkonzept:           Auswahl des Verbindertyps, Gurtzahl, Ausnutzung, Iterationsanimation
    '       5) Nachweise:               Detaillierte Darstellung der Nachweisformate
    '

#Region "Start: System"

    Private Sub Cbx_System_Nkl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_System_Nkl.SelectedIndexChanged
        ' The box index is 0-based and the service class is 1-based, so index 0 becomes service
        ' class 1.
        Me.HbvTraeger.Holzbalken.Nutzungsklasse = Me.Cbx_System_Nkl.SelectedIndex + 1
    End Sub

    Private Sub Cbx_System_Materialnorm_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_System_Materialnorm.SelectedIndexChanged
        Dim cbx As ComboBox = CType(sender, ComboBox)
        Dim input As String = CStr(cbx.SelectedItem)
        ' The localised user-materials entry is mapped to the fixed table name. Every other entry
        ' is used as a table name as it stands, so the box text must match a table in the XML
        ' file.
        If input = Sprache.String_Benutzerwerkstoffe Then
            input = "Benutzerwerkstoffe"
        End If

        ' Cbx_System_Festigkeitsklasse zurücksetzen
        Me.Cbx_System_Festigkeitsklasse.Items.Clear()

        ' Holzwerkstofftabellen einlesen oder neu laden
        Holzwerkstoffe = New DataSet
        Try
            ' When loading fails, the message is shown and the handler returns without filling
            ' the strength classes.
            Holzwerkstoffe.ReadXml(UserData_Dir & "\holzwerkstoffe.xml")
        Catch ex As Exception
            MsgBox(EM_ErrorWhileLoadingHolzdatas, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' Tables(input) must find a table with that name. Each row adds its column 0 text as one
        ' strength class, so the box order matches the row order that the strength-class handler
        ' relies on.
        For Each row As DataRow In Holzwerkstoffe.Tables(input).Rows
            ' Spalte 0 enthaelt die Festigkeitsklassen, die werden hier in die Box geschrieben
            Me.Cbx_System_Festigkeitsklasse.Items.Add(CStr(row.Item(0)))
        Next
        ' Selecting index 0 raises Cbx_System_Festigkeitsklasse_SelectedIndexChanged, which copies
        ' the first class's values into the beam. The table needs at least one row, or this
        ' assignment throws.
        Me.Cbx_System_Festigkeitsklasse.SelectedIndex = 0

        ' nach Ändern der Materialnorm, nach nem bereits erfolgten Lauf, muss die Iteration angepasst werden
        If Not Me.HbvTraeger.Einfeldtraeger Then
            ' die Schubdeckung ist ab nun ungültig, deshalb gelb markieren
            Me.PicBox_Schubdeckung.BackColor = Color.Yellow
            ' A changed material standard makes an earlier multi-span iteration out of date, the
            ' same way as the other handlers.
            Me.Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Me.Flag_IterationDone = False
        End If
    End Sub

    Private Sub Cbx_System_Festigkeitsklasse_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_System_Festigkeitsklasse.SelectedIndexChanged
        ' Holzwerkstofftabellen einlesen oder neu laden
        Holzwerkstoffe = New DataSet

        ' Dezimaltrennzeichen ist Punkt
        Dim ciInvariant As CultureInfo = New CultureInfo("")
        ' CultureInfo("") is the invariant culture, so numbers in the XML with a dot are read the
        ' same on any system locale. For example, "24.0" becomes 24.0 even where the comma is the
        ' decimal separator.
        ciInvariant.NumberFormat.NumberDecimalSeparator = "."

        Dim cbx As ComboBox = CType(sender, ComboBox)

        ' wegen Timingsproblem:
        ' SelectedIndexChange wird scheinbar ausgelöst bevor der Text in die Cbx eingetragen wurde
        Dim input As String
        ' CStr of a missing selection gives Nothing. In that case the handler leaves without
        ' touching the beam.
        If Not IsNothing(CStr(Me.Cbx_System_Materialnorm.SelectedItem)) Then
            input = CStr(Me.Cbx_System_Materialnorm.SelectedItem)
        Else
            Exit Sub
        End If
        ' The same mapping of the localised user-materials entry as in the material-standard
        ' handler, so both handlers use the same table.
        If input = Sprache.String_Benutzerwerkstoffe Then
            input = "Benutzerwerkstoffe"
        End If

        ' Load Datasets
        Try
            ' The file is read again for every selection. The row at the selected index supplies
            ' the values by position: column 0 is the class name, columns 1 to 6 are the
            ' strengths, and column 7 is the mean E-modulus. Column 7 is rounded to Integer by
            ' CInt, so 11000.6 becomes 11001.
            Holzwerkstoffe.ReadXml(UserData_Dir & "\holzwerkstoffe.xml")
        Catch ex As Exception
            MsgBox(EM_ErrorWhileLoadingHolzdatas, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' Wert übergeben
        ' Festigkeitsklasse
        Me.HbvTraeger.Holzbalken.Festigkeitsklasse = CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(0))
        ' Biegefestigkeit
        Me.HbvTraeger.Holzbalken.Sigma_Bk = Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(1)), ciInvariant)
        ' Zugfestigkeit
        Me.HbvTraeger.Holzbalken.Sigma_t_0_k = Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(2)), ciInvariant)
        'Querzugfestigkeit
        Me.HbvTraeger.Holzbalken.Sigma_t_90_k = Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(3)), ciInvariant)
        ' Druckfestigkeit
        Me.HbvTraeger.Holzbalken.Sigma_c_0_k = Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(4)), ciInvariant)
        ' Querdruckfestigkeit
        Me.HbvTraeger.Holzbalken.Sigma_c_90_k = Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(5)), ciInvariant)
        ' Schubfestigkeit
        Me.HbvTraeger.Holzbalken.Sigma_v_k = Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(6)), ciInvariant)
        ' E-Modul t0 (momentaner E-Modul)
        Me.HbvTraeger.Holzbalken.E_Mean_t0 = CInt(Double.Parse(CStr(Holzwerkstoffe.Tables(input).Rows(cbx.SelectedIndex).Item(7)), ciInvariant))

        ' The wood type comes from the named column "Material". Any value other than SW, HW or GL,
        ' including an empty one, is treated as SW.
        Dim material = Holzwerkstoffe.Tables(input).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)("Material").ToString
        If material = "SW" Then
            Me.HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
        ElseIf material = "HW" Then
            Me.HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.HW
        ElseIf material = "GL" Then
            Me.HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.GL
        Else
            Me.HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
        End If

        ' Label Hinweise einblenden
        If Me.HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.HW Then
            ' The hint for HW material is set first, and a Kerto table then overrides it, because
            ' the Kerto check runs afterwards.
            Lbl_System_Material_Hinweise.Text = Sprache.String_Vorbohren
        Else
            Lbl_System_Material_Hinweise.Text = ""
        End If

        ' The Kerto check looks at the first five characters of the table name, not at the
        ' material column.
        If Microsoft.VisualBasic.Left(input, 5) = "Kerto" Then
            Lbl_System_Material_Hinweise.Text = Sprache.String_Hinweis_Kerto
        End If

        ' die Schubdeckung ist ab nun ungültig, deshalb gelb markieren
        If Not Me.HbvTraeger.Einfeldtraeger Then
            ' A changed strength class makes an earlier multi-span iteration out of date.
            Me.PicBox_Schubdeckung.BackColor = Color.Yellow
            Me.Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Me.Flag_IterationDone = False
        End If

    End Sub

    Private Sub Cbx_System_FestigkeitsklasseBeton_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_System_FestigkeitsklasseBeton.SelectedIndexChanged

        ' Enum Betonklasse bestimmen
        Dim BetonKlasse As Enums.Beton
        ' The box position maps straight to the enum, so the box must list the classes in this
        ' order. Any other index, such as -1 after the items are cleared, falls back to C20_25.
        Select Case Me.Cbx_System_FestigkeitsklasseBeton.SelectedIndex
            Case 0
                BetonKlasse = Enums.Beton.C20_25
            Case 1
                BetonKlasse = Enums.Beton.C25_30
            Case 2
                BetonKlasse = Enums.Beton.C30_37
            Case 3
                BetonKlasse = Enums.Beton.C35_45
            Case 4
                BetonKlasse = Enums.Beton.C40_45
            Case 5
                BetonKlasse = Enums.Beton.C45_55
            Case 6
                BetonKlasse = Enums.Beton.C50_60
            Case Else
                BetonKlasse = Enums.Beton.C20_25
        End Select

        ' ein Array bilden, das unterschiedliche Längen hat, jedes Element davon ist eine Spannweite!
        Dim Teilfelder As Double()
        ' Slot 0 holds the total span and slots 1 to 3 hold up to three field lengths. Unused
        ' slots stay 0.
        Teilfelder = New Double(3) {}
        ' The span text is converted with CDbl in the current culture and multiplied by 1000, so
        ' 6.5 becomes 6500.
        Teilfelder(0) = CDbl(Tbx_System_Stuetzweite.Text) * 1000

        ' nur Innenlager 1
        If Me.HbvTraeger.InnenLager1.Lager_Existiert And Not Me.HbvTraeger.InnenLager2.Lager_Existiert Then
            ' With one interior support, the fields are its position and the rest of the span.
            Teilfelder(1) = Me.HbvTraeger.InnenLager1.LagerPosition
            Teilfelder(2) = Teilfelder(0) - Teilfelder(1)
            Teilfelder(3) = 0

            ' nur Innenlager 2
        ElseIf Me.HbvTraeger.InnenLager2.Lager_Existiert And Not Me.HbvTraeger.InnenLager1.Lager_Existiert Then
            ' The same split as for support 1, using the position of support 2.
            Teilfelder(1) = Me.HbvTraeger.InnenLager2.LagerPosition
            Teilfelder(2) = Teilfelder(0) - Teilfelder(1)
            Teilfelder(3) = 0

            ' Innenlager1 u. Innenlager2
        ElseIf Me.HbvTraeger.InnenLager1.Lager_Existiert And Me.HbvTraeger.InnenLager2.Lager_Existiert Then
            ' The middle field is support 2 minus support 1, so the lengths are only positive when
            ' support 1 lies before support 2. For example, a total of 9000 with supports at 3000
            ' and 6000 gives 3000, 3000, 3000.
            Teilfelder(1) = Me.HbvTraeger.InnenLager1.LagerPosition
            Teilfelder(2) = Me.HbvTraeger.InnenLager2.LagerPosition - Me.HbvTraeger.InnenLager1.LagerPosition
            Teilfelder(3) = Teilfelder(0) - Me.HbvTraeger.InnenLager2.LagerPosition
        Else
            ' Without interior supports only the total span stays non-zero. After sorting it is
            ' the largest value, so the slab gets the whole span.
            Teilfelder(1) = 0
            Teilfelder(2) = 0
            Teilfelder(3) = 0
        End If

        ' sortieren vom kleinsten Feld zum Größten (wichtig, wegen der Stb-Platte); mit Innenlagern
        ' zählt die Gesamtlänge nicht mit
        If Me.HbvTraeger.InnenLager1.Lager_Existiert Or Me.HbvTraeger.InnenLager2.Lager_Existiert Then Teilfelder(0) = 0
        ' Slot 0 is cleared before sorting whenever a support exists. Otherwise the total, being
        ' the longest value, would always end up in the last slot.
        Array.Sort(Teilfelder)

        ' Stahlbetonplatte neu definieren
        Dim plattendickeMm As Double
        ' The thickness box value times 10 gives millimetres, so 16 becomes 160.
        plattendickeMm = Parsing.ParseDbl(Tbx_System_Plattendicke.Text) * 10
        ' After the ascending sort, index 3 holds the largest of the four values, and that length
        ' is given to the slab. Example: a support at 2500 of 6500 gives 0, 2500, 4000, 0, which
        ' sorts to 0, 0, 2500, 4000, so the slab gets 4000.
        Me.HbvTraeger.BetonPlatte = New Betonplatte(BetonKlasse, Betonwerkstoffe, Me.StbNorm, plattendickeMm, Me.HbvTraeger.BalkenAchsAbstand, Teilfelder(3))

        ' die Schubdeckung ist ab nun ungültig, deshalb gelb markieren
        If Not Me.HbvTraeger.Einfeldtraeger Then
            ' A new slab makes an earlier multi-span iteration out of date.
            Me.PicBox_Schubdeckung.BackColor = Color.Yellow
            Me.Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Me.Flag_IterationDone = False
        End If
    End Sub

    Private Sub Cbx_System_Beton_Materialnorm_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_System_Beton_Materialnorm.SelectedIndexChanged
        ' The handler does nothing before initialisation, so the concrete strength box is not
        ' rebuilt while the form is being filled.
        If FlagInitialized Then
            Dim cbx As ComboBox = CType(sender, ComboBox)
            Dim input As String = CStr(cbx.SelectedItem)

            ' Cbx_System_FestigkeitsklasseBeton zurücksetzen
            Me.Cbx_System_FestigkeitsklasseBeton.Items.Clear()

            ' The selected text is used as the table name in Betonwerkstoffe. Setting index 0
            ' after filling raises the concrete strength handler, which rebuilds the slab for the
            ' first class.
            For Each row As DataRow In Betonwerkstoffe.Tables(input).Rows
                ' Spalte 0 enthält die Festigkeitsklassen, die werden hier in die Box geschrieben
                Me.Cbx_System_FestigkeitsklasseBeton.Items.Add(CStr(row.Item(0)))
            Next

            ' die ComboBox immer auf den ersten Eintrag zurücksetzen
            Me.Cbx_System_FestigkeitsklasseBeton.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region "Belastung"

    Private Sub Cbx_Belastung_Normauswahl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_Belastung_Normauswahl.SelectedIndexChanged
        ' ComboBox Cbx_Belastung_Normauswahl
        Dim comboboxLastfaktorEinwirkung As New DataGridViewComboBoxCell

        ' die Einträge der Drop-down-Liste aus den Lastbeiwerten der gewählten Norm bilden
        For Each row As DataRow In Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.SelectedIndex).Rows
            ' Each entry joins column 0 with the column named by Sprache.Sprache, so the display
            ' text follows the chosen language. The table is picked by the standard's position in
            ' the box.
            comboboxLastfaktorEinwirkung.Items.Add(row.Item(0).ToString & " - " & row.Item(Sprache.Sprache).ToString)
        Next

        ' Kategorie-Spalte der Lasttabelle
        DataGridView_Belastung.Columns(6).CellTemplate = comboboxLastfaktorEinwirkung
    End Sub

#End Region

#Region "Verbinderanordnung"

    ''' <summary>
    ''' Reagiert bei Änderung der Verbinderanordnung und aktualisiert die Diagramm-Anzeige
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cbx_Verbinder_Verbindertyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbx_Verbinder_Verbindertyp.SelectedIndexChanged
        ' Index 0 selects the VB 100 connector pair, and any other index selects VB 165.
        If Me.FlagInitialized Then
            ' Verbinder, Gurtzahl updaten
            Select Case Me.Cbx_Verbinder_Verbindertyp.SelectedIndex
                Case 0
                    Me.HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinderPaar(Me.HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_100)
                Case Else
                    Me.HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinderPaar(Me.HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_165)
            End Select


            ' Both branches recalculate. A multi-span beam is also marked as needing a new
            ' iteration, because the new connector changes the shear coverage.
            If (Me.HbvTraeger.Einfeldtraeger) Then
                RefreshHBV()
            Else
                ' die Schubdeckung ist ab nun ungültig, deshalb gelb markieren
                Me.PicBox_Schubdeckung.BackColor = Color.Yellow
                Me.Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Me.Flag_IterationDone = False

                RefreshHBV()
            End If
            Me.PicBox_Verbinderanordnung.Refresh()
            Me.PictureBox_Verbinder_Queschnitt.Refresh()
            Me.PicBox_Schubdeckung.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same connector choice as the selection handler, but recalculates only a single-span
    ''' beam. It leaves the iteration state of a multi-span beam untouched.
    ''' </summary>
    Private Sub AktualisiereVerbinder()
        If Me.FlagInitialized Then
            ' Verbinder, Gurtzahl updaten
            Select Case Me.Cbx_Verbinder_Verbindertyp.SelectedIndex
                Case 0
                    Me.HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinderPaar(Me.HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_100)
                Case Else
                    Me.HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinderPaar(Me.HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_165)
            End Select

            If (Me.HbvTraeger.Einfeldtraeger) Then
                RefreshHBV()
            End If
            Me.PicBox_Verbinderanordnung.Refresh()
            Me.PictureBox_Verbinder_Queschnitt.Refresh()
            Me.PicBox_Schubdeckung.Refresh()
        End If
    End Sub

    Private Sub Cbx_Verbinder_Reihenanzahl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cbx_Verbinder_Reihenanzahl.SelectedIndexChanged
        If Me.FlagInitialized Then
            ' Index 0 means one row of connectors, so the box index plus one is the row count.
            Me.HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen = Me.Cbx_Verbinder_Reihenanzahl.SelectedIndex + 1

            If (Me.HbvTraeger.Einfeldtraeger) Then
                Me.RefreshHBV()
            Else
                ' die Schubdeckung ist ab nun ungültig, deshalb gelb markieren
                Me.PicBox_Schubdeckung.BackColor = Color.Yellow
                Me.Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                ' A changed number of rows makes an earlier multi-span iteration out of date. The
                ' three pictures below are redrawn in both cases.
                Me.Flag_IterationDone = False
            End If
            Me.PicBox_Verbinderanordnung.Refresh()
            Me.PictureBox_Verbinder_Queschnitt.Refresh()
            Me.PicBox_Schubdeckung.Refresh()


        End If
    End Sub

#End Region

End Class
