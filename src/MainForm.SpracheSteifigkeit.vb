
' Switches the form's visible texts to another language and computes section values for a
' reinforced concrete rectangle. SpracheAendern builds a new Sprachdaten set and copies its
' strings onto menus, tabs, labels, buttons, grid headers and curve captions. It then
' reinitializes the load grid and repaints the system picture. Get_Rissmoment, Get_Fliessmoment
' and Get_Steifigkeit share the same rectangular-section formulas, and each returns one of several
' results chosen by Typ. Get_Steifigkeit repeats the cracking and yield steps itself and
' interpolates between them to get a secant bending stiffness.
Partial Public Class MainForm
    Inherits Form

#Region "Main Initialization"

    ''' <summary>
    ''' Creates a new Sprachdaten from sprachCode and UserData_Dir and copies its strings onto the
    ''' controls. Apart from the combo box entry and the grid flags, every step only assigns text,
    ''' so a new localized control needs one assignment here and a matching member in Sprachdaten.
    ''' </summary>
    Private Sub SpracheAendern(ByVal sprachCode As String)
        'Daten aus den Sprachdateien übergeben, der Eintrag Benutzerwerkstoffe der Materialnorm bekommt den neuen Text
        Dim benutzerwerkstoffe As Integer = Me.Cbx_System_Materialnorm.Items.IndexOf(Me.Sprache.String_Benutzerwerkstoffe)
        Me.Sprache = New Sprachdaten(sprachCode, UserData_Dir)
        ' IndexOf gives -1 when the entry is absent, and in that case the replacement is skipped
        ' instead of indexing out of range.
        If benutzerwerkstoffe >= 0 Then Me.Cbx_System_Materialnorm.Items(benutzerwerkstoffe) = Me.Sprache.String_Benutzerwerkstoffe

        Me.Text = Me.Sprache.String_Bemessungsprogramm & " " & Me.Sprache.Splash_Programmbezeichnung
        Me.DateiToolStripMenuItem_Datei.Text = Me.Sprache.DateiToolStripMenuItem_Datei
        Me.MenuItem_new.Text = Me.Sprache.MenuItem_new
        Me.MenuItem_open.Text = Me.Sprache.MenuItem_open
        Me.MenuItem_save.Text = Me.Sprache.MenuItem_save
        Me.MenuItem_quit.Text = Me.Sprache.MenuItem_quit

        Me.ToolStripMenuItem_Optionen.Text = Me.Sprache.ToolStripMenuItem_Optionen
        Me.MenuItem_Bemessungsnorm.Text = Me.Sprache.MenuItem_Bemessungsnorm
        Me.MenuItem_Sprache.Text = Me.Sprache.MenuItem_Sprache

        Me.ToolStripMenuItem_Hilfe.Text = Me.Sprache.ToolStripMenuItem_Hilfe
        Me.MenuItem_Doks.Text = Me.Sprache.MenuItem_Doks
        Me.MenuItem_Info.Text = Me.Sprache.MenuItem_Info
        Me.ToolStripMenuItem_Zulassung.Text = Me.Sprache.ToolStripMenuItem_Zulassung

        Me.MenuItem_Benutzerwerkstoffe.Text = Me.Sprache.String_Benutzerwerkstoffe
        ' The string is also kept in a form field, so code that reads String_Abspriessung gets the
        ' text of the language just loaded.
        Me.String_Abspriessung = Me.Sprache.String_Abspriessung

        Me.TabPage_System.Text = Me.Sprache.TabPage_System
        Me.TabPage_Belastung.Text = Me.Sprache.TabPage_Belastung

        Me.TabPage_Biegezug.Text = Me.Sprache.TabPage_Biegezug
        Me.TabPage_Verbinderanordnung.Text = Me.Sprache.TabPage_Verbinderanordnung
        Me.TabPage_Tragfaehigkeit.Text = Me.Sprache.TabPage_Tragfaehigkeit
        Me.TabPage_Gebrauchstauglichkeit.Text = Me.Sprache.TabPage_Gebrauchstauglichkeit
        Me.TabPage_Brandschutz.Text = Me.Sprache.TabPage_Brandschutz
        Me.TabPage_Schallschutz.Text = Me.Sprache.String_Schallschutzprognose
        Me.TabPage_Stahlbeton.Text = Me.Sprache.TabPage_Stahlbeton

        Me.TabPage_Ausgabe.Text = Me.Sprache.TabPage_Ausgabe
        Me.TabPage_Info.Text = Me.Sprache.TabPage_Info

        Me.Lbl_Bemessungsnorm_Label.Text = Me.Sprache.Lbl_Bemessungsnorm
        Me.Lbl_PicBox_System.Text = Me.Sprache.Lbl_PicBox_System
        Me.Lbl_PicBox_SystemQuerschnitt.Text = Me.Sprache.Lbl_PicBox_SystemQuerschnitt

        Me.Lbl_System_Stuetzweite.Text = Me.Sprache.Lbl_System_Stuetzweite
        Me.Lbl_System_Achsabstand.Text = Me.Sprache.Lbl_System_Achsabstand
        Me.Lbl_System_Nkl.Text = Me.Sprache.Lbl_System_Nkl
        Me.Lbl_System_Schalungsdicke.Text = Me.Sprache.Lbl_System_Schalungsdicke
        Me.Lbl_System_Schalungswichte.Text = Me.Sprache.Lbl_System_Schalungswichte
        Me.Lbl_System_Holzwichte.Text = Me.Sprache.Lbl_System_Holzwichte
        Me.Lbl_System_Abspriessung.Text = Me.Sprache.Lbl_System_Abspriessung

        Me.Lbl_System_Materialnorm.Text = Me.Sprache.Lbl_System_Materialnorm
        Me.Lbl_System_Festigkeitsklasse.Text = Me.Sprache.Lbl_System_Festigkeitsklasse
        Me.Lbl_System_Balkenbreite.Text = Me.Sprache.Lbl_System_Balkenbreite
        Me.Lbl_System_Balkenhoehe.Text = Me.Sprache.Lbl_System_Balkenhoehe
        Me.Lbl_System_Radius.Text = Me.Sprache.Lbl_System_Radius

        Me.Lbl_System_Beton_Materialnorm.Text = Me.Sprache.Lbl_System_Materialnorm
        Me.Lbl_System_FestigkeitsklasseBeton.Text = Me.Sprache.Lbl_System_FestigkeitsklasseBeton
        Me.Lbl_System_Pattendicke.Text = Me.Sprache.Lbl_System_Pattendicke

        Me.Lbl_Belastung_Normauswahl.Text = Me.Sprache.Lbl_Belastung_Normauswahl
        Me.Lbl_Belastung_Endschwindmass.Text = Me.Sprache.Lbl_Belastung_Endschwindmass
        Me.Lbl_Hinweis.Text = Me.Sprache.Lbl_Hinweis

        Me.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich.Text = Me.Sprache.Lbl_Schwerpunktsabstand_Bewehrung_Stuetzbereich
        Me.Lbl_Stuetzbewehrung.Text = Me.Sprache.Lbl_Stuetzbewehrung
        Me.Lbl_Abstand_vom_linken_Traegerende.Text = Me.Sprache.Lbl_Abstand_vom_linken_Traegerende
        ' This label is assigned again further down with Sprache.Lbl_Poshilfe, and that later
        ' value is what it shows.
        Me.Lbl_Stuetzbewehrung_PosHilfe.Text = Me.Sprache.Lbl_Stuetzbewehrung_PosHilfe


        Me.Lbl_Verbinder_Verbindertyp.Text = Me.Sprache.Lbl_Verbinder_Verbindertyp
        Me.Lbl_Verbinder_Reihenanzahl.Text = Me.Sprache.Lbl_Verbinder_Reihenanzahl
        Me.Lbl_Verbinderanordnung_Optimierungsbereiche.Text = Me.Sprache.Lbl_Verbinderanordnung_Optimierungsbereiche
        Me.Lbl_Verbinder_BeschriftungaktuelleAnzahl.Text = Me.Sprache.Lbl_Verbinder_BeschriftungaktuelleAnzahl
        Me.Lbl_Verbinder_EtaRandHolz.Text = Me.Sprache.Lbl_Verbinder_EtaRandHolz
        Me.Lbl_Verbinder_EtaSchub.Text = Me.Sprache.Lbl_Verbinder_EtaSchub
        Me.Lbl_Verbinder_EtaSchraubenumriss.Text = Me.Sprache.Lbl_Verbinder_EtaSchraubenumriss
        Me.Lbl_Verbinder_Abstaende.Text = Me.Sprache.Lbl_Verbinder_Abstaende

        Me.Lbl_Tragfaehigkeit_AuswahlLFK.Text = Me.Sprache.Lbl_Tragfaehigkeit_AuswahlLFK
        Me.Lbl_Tragfaehigkeit_Randpsannung.Text = Me.Sprache.Lbl_Tragfaehigkeit_Randpsannung
        Me.Lbl_Tragfaehigkeit_Schubspannung.Text = Me.Sprache.Lbl_Tragfaehigkeit_Schubspannung
        Me.Lbl_Tragfaehigkeit_Position.Text = Me.Sprache.Lbl_Tragfaehigkeit_Position

        Me.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil.Text = Me.Sprache.Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil
        Me.Lbl_Gebrauchtauglichkeit_Ausnutzung.Text = Me.Sprache.Lbl_Gebrauchtauglichkeit_Ausnutzung
        Me.Lbl_Flaechemasse.Text = Me.Sprache.Lbl_Flaechemasse
        Me.Lbl_Deckenbreite.Text = Me.Sprache.Lbl_Deckenbreite

        Me.Lbl_Schwingungen_Durchbiegung.Text = Me.Sprache.Lbl_Schwingungen_Durchbiegung
        Me.Lbl_Schwingungen_Eigenfrequenz.Text = Me.Sprache.Lbl_Schwingungen_Eigenfrequenz
        Me.Lbl_Daempfungsmasz.Text = Me.Sprache.Lbl_Daempfungsmasz
        Me.Lbl_Schwingungen_Einzellastdurchbiegung.Text = Me.Sprache.Lbl_Schwingungen_Einzellastdurchbiegung
        Me.Lbl_Schwingungen_Impuls.Text = Me.Sprache.Lbl_Schwingungen_Impuls
        Me.Lbl_Schwingungen_Grenzwerte.Text = Me.Sprache.Lbl_Schwingungen_Grenzwerte
        Me.Lbl_Bild_Deckenbreite.Text = Me.Sprache.Lbl_Bild_Deckenbreite
        Me.Lbl_Schwingungen_NachweisOK.Text = Me.Sprache.Lbl_Schwingungen_NachweisOK


        Me.Lbl_Stahlbeton_Ueberschrift.Text = Me.Sprache.Lbl_Stahlbeton_Ueberschrift
        Me.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb.Text = Me.Sprache.Lbl_Stahlbeton_Bezeichnung_MaszgLKStb
        Me.Lbl_Stb_Bezeichnung_Festigkeitsklasse.Text = Me.Sprache.Lbl_Stb_Bezeichnung_Festigkeitsklasse
        Me.Lbl_StbBeton_Schnittgroessen.Text = Me.Sprache.Lbl_StbBeton_Schnittgroessen
        Me.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton.Text = Me.Sprache.Lbl_Stb_Bezeichnung_DruckfestigkeitBeton

        Me.Lbl_StbBeton_Stabstahl_Geometrie.Text = Me.Sprache.Lbl_StbBeton_Stabstahl_Geometrie
        Me.Lbl_Stb_Bezeichnung_Stahlfestigkeit.Text = Me.Sprache.Lbl_Stb_Bezeichnung_Stahlfestigkeit
        Me.Lbl_StbBeton_Stabdurchmesser_Laengs.Text = Me.Sprache.Lbl_StbBeton_Stabdurchmesser_Laengs

        Me.Lbl_StbBeton_ErfLaengsbewehrung.Text = Me.Sprache.Lbl_StbBeton_ErfLaengsbewehrung
        Me.Lbl_StbBeton_StabdurchmesserTragrichtung.Text = Me.Sprache.Lbl_StbBeton_StabdurchmesserTragrichtung
        Me.Lbl_StbBeton_StababstandTragrichtung.Text = Me.Sprache.Lbl_StbBeton_StababstandTragrichtung
        Me.Lbl_StbBeton_VorhLaengsbewehrung.Text = Me.Sprache.Lbl_StbBeton_VorhLaengsbewehrung

        Me.Lbl_StbBeton_ErfQuerbewehrung.Text = Me.Sprache.Lbl_StbBeton_ErfQuerbewehrung
        Me.Lbl_StbBeton_StabdurchmesserQuerrichtung.Text = Me.Sprache.Lbl_StbBeton_StabdurchmesserQuerrichtung
        Me.Lbl_StbBeton_StababstandQuerrichtung.Text = Me.Sprache.Lbl_StbBeton_StababstandQuerrichtung
        Me.Lbl_StbBeton_VorhQuerbewehrung.Text = Me.Sprache.Lbl_StbBeton_VorhQuerbewehrung

        Me.Lbl_Stb_NachweisOK.Text = Me.Sprache.Lbl_Stb_NachweisOK

        Me.Lbl_Ausdruck_Projekt.Text = Me.Sprache.Lbl_Ausdruck_Projekt
        Me.Lbl_Ausdruck_Position.Text = Me.Sprache.Lbl_Ausdruck_Position

        ' These two labels get the same values they were given above, so the repeat changes
        ' nothing.
        Me.Lbl_Belastung_Normauswahl.Text = Me.Sprache.Lbl_Belastung_Normauswahl
        Me.Lbl_Abstand_vom_linken_Traegerende.Text = Me.Sprache.Lbl_Abstand_vom_linken_Traegerende
        Me.Lbl_Stuetzbewehrung_PosHilfe.Text = Me.Sprache.Lbl_Poshilfe
        Me.Lbl_Stuetzbewehrung1_String_von.Text = Me.Sprache.String_von : Me.Lbl_Stuetzbewehrung2_String_von.Text = Me.Sprache.String_von
        Me.Lbl_Stuetzbewehrung1_String_bis.Text = Me.Sprache.String_bis : Me.Lbl_Stuetzbewehrung2_String_bis.Text = Me.Sprache.String_bis

        Me.Lbl_Biegezug_Hinweis.Text = Me.Sprache.Lbl_Biegezug_Hinweis

        Me.Lbl_MaxLfk_Biegemoment.Text = Me.Sprache.Lbl_MaxLfk_Biegemoment
        Me.Lbl_MaxLfk_Querkraft.Text = Me.Sprache.Lbl_MaxLfk_Querkraft

        Me.CheckBox_System_Innenlager1.Text = Me.Sprache.CheckBox_System_Innenlager1
        Me.CheckBox_System_Innenlager2.Text = Me.Sprache.CheckBox_System_Innenlager2

        Me.CheckBox_Verbinder_AuflagerLinks90.Text = Me.Sprache.CheckBox_Verbinder_AuflagerLinks90
        Me.CheckBox_Verbinder_AuflagerRechts90.Text = Me.Sprache.CheckBox_Verbinder_AuflagerRechts90
        Me.CheckBox_SchwingungDrucken.Text = Me.Sprache.CheckBox_SchwingungDrucken
        Me.CheckBox_BrandschutzDrucken.Text = Me.Sprache.CheckBox_BrandschutzDrucken
        Me.CheckBox_SchallschutzDrucken.Text = Me.Sprache.String_Schallschutzprognose
        Me.CheckBox_StbDrucken.Text = Me.Sprache.CheckBox_StbDrucken
        Me.CheckBox_Druck_DrucklisteGZT.Text = Me.Sprache.CheckBox_Druck_DrucklisteGZT
        Me.CheckBox_Druck_DrucklisteGGT.Text = Me.Sprache.CheckBox_Druck_DrucklisteGGT

        Me.CheckBox_StuetzbewehrungGestaffelt.Text = Me.Sprache.String_gestaffelt


        Me.RadioBtn_System_BalkenNichtAbgespriesst.Text = Me.Sprache.RadioBtn_System_BalkenNichtAbgespriesst
        Me.RadioBtn_System_BalkenAbgespriesst.Text = Me.Sprache.RadioBtn_System_BalkenAbgespriesst

        Me.RadioButton_Verbinder_Gleichverteilung.Text = Me.Sprache.RadioButton_Verbinder_Gleichverteilung
        Me.RadioButton_Verbinder_Brandschutzverteilung.Text = Me.Sprache.RadioButton_Verbinder_Brandschutzverteilung

        Me.RadioButton_Tragfaehigkeit_t0.Text = Me.Sprache.RadioButton_Tragfaehigkeit_t0
        Me.RadioButton_Tragfaehigkeit_too.Text = Me.Sprache.RadioButton_Tragfaehigkeit_too
        Me.RadioBtn_System_Rechteckquerschnitt.Text = Me.Sprache.RadioBtn_System_Rechteckquerschnitt
        Me.RadioBtn_System_Dippelbaum.Text = Me.Sprache.RadioBtn_System_Dippelbaum

        Me.Btn_Schwingungsnachweis.Text = Me.Sprache.Btn_Schwingungsnachweis
        Me.Btn_EmpfehlungDurchbiegung.Text = Me.Sprache.Btn_EmpfehlungDurchbiegung

        Me.btn_Belastung_ZeileLoeschen.Text = Me.Sprache.btn_Belastung_ZeileLoeschen

        Me.ZustandI_Btn_Berechnung.Text = Me.Sprache.ZustandI_Btn_Berechnung

        Me.Btn_Stuetzbewehrung_As_uebernehmen.Text = Me.Sprache.Btn_Stuetzbewehrung_As_uebernehmen

        Me.Btn_Verbinder_Symmetrie.Text = Me.Sprache.Btn_Verbinder_Symmetrie
        Me.Btn_Verbinderanordnung_Berechnung.Text = Me.Sprache.Btn_Verbinderanordnung_Berechnung

        Me.Btn_Tragfaehigkeit_InDruckliste.Text = Me.Sprache.Btn_Tragfaehigkeit_InDruckliste

        Me.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen.Text = Me.Sprache.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen

        Me.Btn_Ausgabe_LogoLaden.Text = Me.Sprache.Btn_Ausgabe_LogoLaden
        Me.Btn_Ausdruck_SeitenkopfLaden.Text = Me.Sprache.Btn_Ausdruck_SeitenkopfLaden
        Me.Btn_Ausdruck_SeitenkopfSpeichern.Text = Me.Sprache.Btn_Ausdruck_SeitenkopfSpeichern

        Me.Btn_RemovePrintElementsGZT.Text = Me.Sprache.Btn_RemovePrintElementsGZT
        Me.Btn_RemovePrintElementsGGT.Text = Me.Sprache.Btn_RemovePrintElementsGGT

        Me.Btn_Ausdruck_Drucken.Text = Me.Sprache.Btn_Ausdruck_Drucken
        ' The button's text is overwritten later with String_Konstruktionsskizze, which is what it
        ' finally displays.
        Me.Btn_Export_Dxf.Text = Me.Sprache.Btn_Export_Dxf

        ' Headers are set by column index, so the grid's column order must match these positions;
        ' columns 7 to 9 keep whatever header they already had.
        Me.DataGridView_Belastung.Columns.Item(0).HeaderText = Me.Sprache.String_LF
        Me.DataGridView_Belastung.Columns.Item(1).HeaderText = Me.Sprache.String_Lasttyp
        Me.DataGridView_Belastung.Columns.Item(2).HeaderText = Me.Sprache.String_Betrag
        Me.DataGridView_Belastung.Columns.Item(3).HeaderText = Me.Sprache.String_Position
        Me.DataGridView_Belastung.Columns.Item(4).HeaderText = Me.Sprache.String_Laenge
        Me.DataGridView_Belastung.Columns.Item(5).HeaderText = Me.Sprache.String_KLED
        Me.DataGridView_Belastung.Columns.Item(6).HeaderText = Me.Sprache.String_Kategorie
        Me.DataGridView_Belastung.Columns.Item(10).HeaderText = Me.Sprache.String_Herkunft

        Me.DGV_BrandschutzStb.Columns.Item(0).HeaderText = Me.Sprache.String_Feuerwiderstandsdauer
        Me.DGV_BrandschutzStb.Columns.Item(1).HeaderText = Me.Sprache.String_min_Plattendicke
        ' Only the word is localized; the symbol and unit suffix are fixed text.
        Me.DGV_BrandschutzStb.Columns.Item(2).HeaderText = Me.Sprache.String_Abstand & " Cnom [mm]"

        Me.CurveErfAs.Caption = Me.Sprache.CurveErfAs
        Me.CurveNormBet.Caption = Me.Sprache.CurveNormBet
        Me.CurveMomentBet.Caption = Me.Sprache.CurveMomentBet
        Me.CurveBiegesteifigkeitBeton.Caption = Me.Sprache.CurveBiegesteifigkeitBeton
        Me.CurveNormHolz.Caption = Me.Sprache.CurveNormHolz
        Me.CurveMomentHolz.Caption = Me.Sprache.CurveMomentHolz
        Me.CurveQuerkraftHolz.Caption = Me.Sprache.CurveQuerkraftHolz

        Me.Tracker_Stuetzbewehrung.PositionsText = Me.Sprache.Tracker_Stuetzbewehrung_Positionstext

        Me.Gbx_Traegergeometrie.Text = Me.Sprache.Gbx_Traegergeometrie
        Me.Gbx_Innenauflager.Text = Me.Sprache.Gbx_Innenauflager
        Me.Gbx_Holzquerschnitt.Text = Me.Sprache.Gbx_Holzquerschnitt
        Me.Gbx_Betonquerschnitt.Text = Me.Sprache.Gbx_Betonquerschnitt
        Me.Gbx_Durchbiegungsbeschraenkung.Text = Me.Sprache.Gbx_Durchbiegungsbeschraenkung

        Me.GroupBox_Stuetzbewehrung.Text = Me.Sprache.GroupBox_Stuetzbewehrung
        Me.GrpBox_Bewehrung_Biegezugbereich.Text = Me.Sprache.GrpBox_Bewehrung_Biegezugbereich

        Me.Gbx_Verbinderandordung_Querrichtung.Text = Me.Sprache.Gbx_Verbinderandordung_Querrichtung
        Me.Gbx_Verbinder_Auflager.Text = Me.Sprache.Gbx_Verbinder_Auflager

        Me.GroupBox_Tragfaehigkeit_Auswahl_zeit.Text = Me.Sprache.GroupBox_Tragfaehigkeit_Auswahl_zeit
        Me.GroupBox_Tragfaehigkeit_Auslastung.Text = Me.Sprache.GroupBox_Tragfaehigkeit_Auslastung

        Me.GroupBox_Gebrauchtauglichkeit_Durchbiegung.Text = Me.Sprache.GroupBox_Gebrauchtauglichkeit_Durchbiegung

        Me.GroupBoxSchwingungsnachweis.Text = Me.Sprache.GroupBoxSchwingungsnachweis
        Me.GroupBox_Stahlbetonnachweis_Eingangswerte.Text = Me.Sprache.GroupBox_Stahlbetonnachweis_Eingangswerte
        Me.GrpBox_Bewehrungswahl.Text = Me.Sprache.GrpBox_Bewehrungswahl

        Me.GrpBox_Ausgabe_Seitenkopf.Text = Me.Sprache.GrpBox_Ausgabe_Seitenkopf
        Me.GroupBox_ZuDruckendeElemente.Text = Me.Sprache.GroupBox_ZuDruckendeElemente
        Me.GroupBox_DrucklisteTragfaehigkeit.Text = Me.Sprache.GroupBox_DrucklisteTragfaehigkeit
        Me.GroupBox_DrucklisteGebrauchstauglichkeit.Text = Me.Sprache.GroupBox_DrucklisteGebrauchstauglichkeit

        Me.GroupBox_BS_Kennwerte.Text = Me.Sprache.Groupbox_BS_Baustoffkennwerte_Brand
        Me.Lbl_BS_Nachweis_des_Brandschutzes.Text = Me.Sprache.String_Brandschutznachweis_nach
        Me.Lbl_BS_geforderte_BS_Dauer.Text = Me.Sprache.String_Bs_geforderte_Feuerwiderstandsdauer
        Me.Lbl_BS__String_Abbrandtrate.Text = Me.Sprache.String_Abbrandrate
        Me.Lbl_BS_Pic_Restquerschnitt.Text = Me.Sprache.Lbl_BS_Pic_Restquerschnitt
        Me.Lbl_BS_AusnutzungRandspannung.Text = Me.Sprache.String_Ausnutzungsgrad_der_Randspannung
        Me.Lbl_BS_AusnutzungSchub.Text = Me.Sprache.Lbl_Tragfaehigkeit_Schubspannung
        Me.Lbl_BS_Pic_Schubdeckung.Text = Me.Sprache.String_Schubdeckungslinie_BS

        Me.Btn_BS_Nachweis_fuehren.Text = Me.Sprache.String_Nachweis

        Me.Lbl_SS_Deckenaufbau.Text = Me.Sprache.Lbl_SS_Deckenaufbau
        Me.Lbl_SS_Deckentyp.Text = Me.Sprache.Lbl_SS_Deckentyp

        Me.GroupBox_SS_Eingabe.Text = Me.Sprache.GroupBox_SS_Eingabe
        Me.Lbl_SS_TSD.Text = Me.Sprache.String_bewertetes_Trittschalldaemmmass

        Me.Btn_Export_Dxf.Text = Me.Sprache.String_Konstruktionsskizze
        Me.Btn_Schall_Publikation.Text = Me.Sprache.String_Publikation
        Me.Btn_SS_Uebernehmen.Text = Me.Sprache.String_Werte_Uebernehmen
        Me.Btn_update.Text = Me.Sprache.Btn_Update
        Me.Lbl_Schwingungen_Steifigkeit.Text = Me.Sprache.Lbl_Biegesteifigkeit_Schwingung

        ' Column resizing is enabled and row resizing disabled on every language change, before
        ' the grid is reinitialized.
        DataGridView_Belastung.AllowUserToResizeColumns = True
        DataGridView_Belastung.AllowUserToResizeRows = False

        InitDataGridViewBelastung()

        ' Refresh forces an immediate repaint, so the system picture is redrawn after the language
        ' change.
        PicBox_System.Refresh()
    End Sub

#End Region

#Region "Berechnung Fliessmoment"

    ''' <summary>
    ''' Computes the yield state of a rectangle whose tension steel As1 sits at depth h - d1, with
    ''' the steel at a fixed strain of 0.0025 and a linear concrete stress distribution. Typ 1
    ''' returns the moment Mfl, Typ 2 phie2_1 and Typ 3 phie1_1. fct and index do not affect the
    ''' result.
    ''' </summary>
    Public Function Get_Fliessmoment(ByVal b As Double, ByVal h As Double, ByVal d1 As Double, ByVal E_c As Double, ByVal fct As Double, ByVal As1 As Double, ByVal Nx As Double, ByVal Typ As Long, ByVal index As Integer) As Double
        Dim A, W, I, e As Double
        Dim E_s As Double = 200000
        Dim xw, Iw As Double
        Dim ey As Double = 0.0025
        Dim d As Double
        Dim Ms1, F, W0, x0, phid_1, Myp, Mfl, phie1_1, phie2_1 As Double


        d = h - d1
        A = b * h

        W = ((b * h ^ 2) / 6) ' Widerstandsmoment

        I = b * (h ^ 3) / 12 ' Flächenträgheitsmoment

        ' Nx times the distance from mid-height to the steel level, added to Myp at the end to
        ' give Mfl.
        e = Nx * (h / 2 - d1)

        ' Steel force at the fixed strain: 0.0025 * 200000 = 500 per unit of As1, so As1 = 1000
        ' gives Ms1 = 500000.
        Ms1 = ey * E_s * As1
        ' This is the net force the concrete has to balance; with Nx = 0 and the example above, F
        ' = -500000.
        F = Nx - Ms1
        ' W0 and x0 are the coefficients of the quadratic solved below; with b = 1000, d = 150 and
        ' E_c = 30000, W0 = 1.111e-4 and x0 = -5.556e-7.
        W0 = -F / (d * E_c * b)
        x0 = -2 * W0 * ey
        ' This is the smaller root of xw^2 + 2*W0*xw + x0 = 0. When W0^2 < x0 there is no
        ' real root, and the function returns 0 for every Typ, as Get_Steifigkeit does.
        If W0 ^ 2 - x0 < 0 Then Exit Function
        ' Continuing the example: xw = -1.111e-4 - sqrt(5.679e-7) = -8.647e-4.
        xw = -W0 - ((W0 ^ 2 - x0) ^ 0.5)
        Iw = xw * E_c
        ' Rearranged, this is F = 0.5 * E_c * xw * phid_1 * b, the force of a triangular stress
        ' block of height phid_1; here phid_1 = -1e6 / -25941 = 38.55.
        phid_1 = (2 * F) / (E_c * xw * b)
        ' F times (phid_1 / 3 - d) places the block's resultant a third of its height from the
        ' edge; here (12.85 - 150) * -500000 = 6.857e7.
        Myp = (phid_1 / 3 - d) * F
        Mfl = Myp + e
        ' The edge value divided by the block height gives the slope of the linear distribution,
        ' 8.647e-4 / 38.55 = 2.243e-5.
        phie2_1 = -xw / phid_1
        ' This evaluates that linear distribution at mid-height.
        phie1_1 = xw + phie2_1 * h / 2

        ' For a Typ other than 1 to 3, the function returns the Double default of 0.
        If Typ = 1 Then
            Get_Fliessmoment = Mfl
        ElseIf Typ = 2 Then
            Get_Fliessmoment = phie2_1
        ElseIf Typ = 3 Then
            Get_Fliessmoment = phie1_1
        End If

    End Function

#End Region

#Region "Berechnung Rissmoment"
    ''' <summary>
    ''' Computes the cracking moment of an uncracked rectangle: the allowed edge stress fct, minus
    ''' the uniform stress Nx / A, times the section modulus. Typ 1 returns the moment, Typ 2 the
    ''' matching curvature Mrw1 / (E_c * I), and any other Typ returns 0. When Nx / A exceeds fct
    ''' the negative moment is returned as is, whereas Get_Steifigkeit clamps it to 0. index is not
    ''' used.
    ''' </summary>
    Public Function Get_Rissmoment(ByVal b As Double, ByVal h As Double, ByVal E_c As Double, ByVal fct As Double, ByVal Nx As Double, ByVal Typ As Long, ByVal index As Integer) As Double
        Dim A, W, I, EI, sigma_12wr1, Mrw1, phie1_1w As Double

        A = b * h

        W = ((b * h ^ 2) / 6)

        I = b * (h ^ 3) / 12

        EI = E_c * I

        ' Example: b = 1000, h = 200, fct = 3 and Nx = 0 give W = 6.667e6 and a moment of 2e7; Nx
        ' = 100000 raises Nx / A to 0.5 and lowers the moment to 1.667e7.
        sigma_12wr1 = (fct - (Nx) / (A)) * W

        Mrw1 = sigma_12wr1

        ' With E_c = 30000, I = 6.667e8 and EI = 2e13, the curvature is 2e7 / 2e13 = 1e-6.
        phie1_1w = Mrw1 / EI

        If Typ = 1 Then
            Get_Rissmoment = Mrw1
        ElseIf Typ = 2 Then
            Get_Rissmoment = phie1_1w
        End If

    End Function

#End Region

#Region "Berechnung Biegesteifigkeit Beton nach Wu/Messer"

    Public Function Get_Steifigkeit(ByVal b As Double, ByVal h As Double, ByVal d1 As Double, ByVal E_c As Double, ByVal fct As Double, ByVal As1 As Double, ByVal M_y As Double, ByVal Nx As Double, ByVal Typ As Long, ByVal fcd As Double) As Double
        Dim A, I, e As Double

        Dim E_s As Double = 200000
        Dim ey As Double = 0.0025
        Dim Ms1, F, W0, x0, phid_1, Myp, phie1_1, phie2_1 As Double

        Dim EI, EI_Stuetzstellen, Mi, Mfl, phie, Wcu, s1, s2, s3, Epsilon_s, Epsiloncu As Double
        Dim EIcr, Diskriminante, Ncr, phicr_1, xcr, Mcr As Double


        ' Here e is the effective depth, called d in Get_Fliessmoment; Mi takes the role that
        ' Get_Fliessmoment calls e.
        e = h - d1
        A = b * h

        I = b * (h ^ 3) / 12

        Wcu = ((b * h ^ 2) / 6)

        ' Starts as the uncracked bending stiffness and is reused later for the axial value that
        ' Typ 2 returns.
        EIcr = E_c * I

        ' E_c * A is used to turn Nx into an axial strain.
        EI_Stuetzstellen = E_c * A

        Mcr = (fct - (Nx) / (A)) * Wcu

        ' A large Nx / A would make the threshold negative; clamped to 0, the section then counts
        ' as cracked for any negative M_y.
        If Mcr < 0 Then
            Mcr = 0
        End If

        ' Curvature at cracking, 1e-6 for the Get_Rissmoment example.
        Epsiloncu = Mcr / EIcr
        ' Axial strain of the uncracked section under Nx, which is 0 when Nx = 0.
        phicr_1 = (Nx) / EI_Stuetzstellen

        'Fall Innere Kräfte sind kleiner als Risskraft --> ungerissen
        If M_y >= -Mcr Then

            ' Only a negative M_y beyond -Mcr leads to the cracked branch, so positive moments of
            ' any size stay here. Typ 2 then returns E_c * A, and Typ 6 to 10 return 0 because
            ' those variables are never set in this branch.
            EI = EIcr
            EIcr = EI_Stuetzstellen
        Else
            ' The sign is flipped so the remaining steps work with a positive moment.
            M_y = -M_y
            'Stahlbetonberechnung
            Mi = Nx * (h / 2 - d1)
            Ms1 = ey * E_s * As1
            F = Nx - Ms1
            W0 = -F / (e * E_c * b)
            x0 = -2 * W0 * ey
            ' The same quadratic as in Get_Fliessmoment; for the example, 1.2346e-8 + 5.556e-7 =
            ' 5.679e-7.
            Diskriminante = (W0 ^ 2 - x0)

            'Fall kein Gleichgewicht kann im GZT gefunden werden, Steifigkeit = 0 --> deshalb wird kein Spannungsloses Rechteck ausgewerten
            If Diskriminante < 0 Then
                EI = 0
                Exit Function
            Else
                ' From here to Mfl the steps match Get_Fliessmoment; the example gives Mfl =
                ' 6.857e7 and phie2_1 = 2.243e-5.
                xcr = -W0 - ((W0 ^ 2 - x0) ^ 0.5)
                Ncr = xcr * E_c
                phid_1 = (2 * F) / (E_c * xcr * b)
                Myp = (phid_1 / 3 - e) * F
                Mfl = Myp + Mi

                phie2_1 = -xcr / phid_1
                phie1_1 = xcr + phie2_1 * h / 2

                ' The first segment ends at 10% of the moment range but only 5% of the curvature
                ' and strain ranges; example: s3 = 2e7 + 0.1 * 4.857e7 = 2.486e7 and s2 = 1e-6 +
                ' 0.05 * 2.143e-5 = 2.071e-6.
                s3 = Mcr + (Mfl - Mcr) * 0.1
                s2 = Epsiloncu + (phie2_1 - Epsiloncu) * 0.05
                s1 = phicr_1 + (phie1_1 - phicr_1) * 0.05

                'Berechnung der Steigung auf jeden Pubnkt 
                If M_y < s3 Then
                    ' First segment, running from (Mcr, Epsiloncu) to (s3, s2), with phie
                    ' interpolated in the same way from phicr_1.
                    Epsilon_s = (s2 - Epsiloncu) / (s3 - Mcr) * (M_y - Mcr) + Epsiloncu
                    phie = (s1 - phicr_1) / (s3 - Mcr) * (M_y - Mcr) + phicr_1
                Else
                    ' Second segment, from (s3, s2) to (Mfl, phie2_1); moments above Mfl continue
                    ' along the same line. For M_y = 5e7: (2.036e-5 / 4.371e7) * 2.514e7 +
                    ' 2.071e-6 = 1.378e-5.
                    Epsilon_s = (phie2_1 - s2) / (Mfl - s3) * (M_y - s3) + s2
                    phie = (phie1_1 - s1) / (Mfl - s3) * (M_y - s3) + s1
                End If

                ' Secant stiffness: 5e7 / 1.378e-5 = 3.63e12, about 18% of the uncracked 2e13.
                EI = M_y / Epsilon_s

                If EI > EIcr Then EI = EIcr
                If EI < 0 Then EI = 0

                ' EIcr is overwritten with Nx over the interpolated axial strain, taking the place
                ' of the E_c * A returned in the uncracked branch.
                EIcr = Nx / phie
            End If
        End If

        ' Typ selects the output: 1 EI, 2 EIcr, 3 Mcr, 4 Epsiloncu, 5 phicr_1, 6 Mfl, 7 phie2_1, 8
        ' phie1_1, 9 Epsilon_s and 10 phie; any other Typ returns 0.
        If Typ = 1 Then
            Get_Steifigkeit = EI
        ElseIf Typ = 2 Then
            Get_Steifigkeit = EIcr
        ElseIf Typ = 3 Then
            Get_Steifigkeit = Mcr
        ElseIf Typ = 4 Then
            Get_Steifigkeit = Epsiloncu
        ElseIf Typ = 5 Then
            Get_Steifigkeit = phicr_1
        ElseIf Typ = 6 Then
            Get_Steifigkeit = Mfl
        ElseIf Typ = 7 Then
            Get_Steifigkeit = phie2_1
        ElseIf Typ = 8 Then
            Get_Steifigkeit = phie1_1
        ElseIf Typ = 9 Then
            Get_Steifigkeit = Epsilon_s
        ElseIf Typ = 10 Then
            Get_Steifigkeit = phie
        End If


    End Function

#End Region

End Class
