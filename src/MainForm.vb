Imports BradaVan.Hbv.Enums
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposing an IContainer disposes each IComponent that was added to it. A component that was
    ''' never added to this container is not covered and stays alive until it is disposed elsewhere
    ''' or finalized.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field is declared Friend, so any code in the same assembly can read or change
    ''' these controls directly. Each is also WithEvents, so a method of MainForm can bind to its
    ''' events with a Handles clause that names the field. Assigning a new object to a WithEvents
    ''' field moves those Handles bindings from the old object to the new one. Renaming a field
    ''' breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents MenuStrip_Main As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This field has the same name as its type. Inside MainForm the bare name TabControl means
    ''' this field, so code here that needs the type must write it fully qualified, as these
    ''' declarations do. A second tab control, TabControl1, is declared further down.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_System As System.Windows.Forms.TabPage
    Friend WithEvents Gbx_Holzquerschnitt As System.Windows.Forms.GroupBox
    Friend WithEvents Gbx_Innenauflager As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WinForms unchecks the other RadioButtons that share the same parent container when one of
    ''' them is checked. Which of these buttons exclude each other therefore depends on the
    ''' container each is added to, not on where the field is declared.
    ''' </summary>
    Friend WithEvents RadioBtn_System_BalkenNichtAbgespriesst As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtn_System_BalkenAbgespriesst As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Tbx_System_Innenlager2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_System_Innenlager2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox's Text is an empty String, never Nothing, when the box is blank. Double.Parse of
    ''' that empty text throws FormatException and CDbl throws InvalidCastException. Numeric inputs
    ''' such as this one must be checked, or read with TryParse, before they are used in a
    ''' calculation.
    ''' </summary>
    Friend WithEvents Tbx_System_Innenlager1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_System_Innenlager1 As System.Windows.Forms.CheckBox
    Friend WithEvents Gbx_Traegergeometrie As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tbx_System_Schalungswichte As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tbx_System_Schalungsdicke As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_System_Schalungswichte As System.Windows.Forms.Label
    Friend WithEvents Lbl_System_Schalungsdicke As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tbx_System_Achsabstand As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Double.Parse and CDbl, called without a culture argument, take the decimal separator from
    ''' the current culture. Under a culture that writes decimals with a comma, the text 4,5 becomes
    ''' 4.5. The text 4.5 can then be read with the point as a group separator, giving 45, so the
    ''' same input can give different lengths on different machines.
    ''' </summary>
    Friend WithEvents Tbx_System_Stuetzweite As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_System_Achsabstand As System.Windows.Forms.Label
    Friend WithEvents Lbl_System_Stuetzweite As System.Windows.Forms.Label
    Friend WithEvents Lbl_PicBox_SystemQuerschnitt As System.Windows.Forms.Label
    Friend WithEvents PicBox_SystemQuerschnitt As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_PicBox_System As System.Windows.Forms.Label
    Friend WithEvents PicBox_System As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage_Belastung As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Verbinderanordnung As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Tragfaehigkeit As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Gebrauchstauglichkeit As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Stahlbeton As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Ausgabe As System.Windows.Forms.TabPage
    Friend WithEvents RadioBtn_System_Rechteckquerschnitt As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_System_Festigkeitsklasse As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 and SelectedItem is Nothing while no entry is selected. This
    ''' holds after the items are cleared and before the first selection, so code reading this box
    ''' or the other combo boxes must handle that state.
    ''' </summary>
    Friend WithEvents Cbx_System_Festigkeitsklasse As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_System_Materialnorm As System.Windows.Forms.Label
    Friend WithEvents Cbx_System_Materialnorm As System.Windows.Forms.ComboBox
    Friend WithEvents RadioBtn_System_Dippelbaum As System.Windows.Forms.RadioButton
    Friend WithEvents Tbx_System_Radius As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_System_Radius As System.Windows.Forms.Label
    Friend WithEvents Tbx_System_Balkenhoehe As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_System_Balkenbreite As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_System_Balkenhoehe As System.Windows.Forms.Label
    Friend WithEvents Lbl_System_Balkenbreite As System.Windows.Forms.Label
    Friend WithEvents Gbx_Betonquerschnitt As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_System_DippelRadiusEinheit As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Gbx_Durchbiegungsbeschraenkung As System.Windows.Forms.GroupBox
    Friend WithEvents Tbx_System_Plattendicke As System.Windows.Forms.TextBox
    Friend WithEvents Cbx_System_FestigkeitsklasseBeton As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_System_Pattendicke As System.Windows.Forms.Label
    Friend WithEvents Lbl_System_FestigkeitsklasseBeton As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBox_System_Dippelbaum As System.Windows.Forms.PictureBox
    Friend WithEvents PicBox_System_DippelbaumNummer As System.Windows.Forms.PictureBox
    Friend WithEvents DateiToolStripMenuItem_Datei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_new As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Optionen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Hilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_quit As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Unless AllowUserToAddRows is switched off, Rows ends with a placeholder for a new row.
    ''' Rows.Count is then one more than the number of entered rows, and the placeholder's cell
    ''' values are Nothing, so loops over the load rows must skip it.
    ''' </summary>
    Friend WithEvents DataGridView_Belastung As System.Windows.Forms.DataGridView
    Friend WithEvents PicBox_Belastung As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' DataGridView throws InvalidOperationException when code removes the uncommitted new-row
    ''' placeholder. A delete action tied to this button has to test IsNewRow on the row before
    ''' calling Rows.Remove or RemoveAt.
    ''' </summary>
    Friend WithEvents btn_Belastung_ZeileLoeschen As System.Windows.Forms.Button
    Friend WithEvents Lbl_System_Nkl As System.Windows.Forms.Label
    Friend WithEvents Cbx_System_Nkl As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage_Brandschutz As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Schallschutz As System.Windows.Forms.TabPage
    Friend WithEvents Gbx_Verbinderandordung_Querrichtung As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Verbinder_Brandschutzverteilung As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Verbinder_Gleichverteilung As System.Windows.Forms.RadioButton
    Friend WithEvents Cbx_Verbinder_Reihenanzahl As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Verbinder_Reihenanzahl As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Verbinder_Queschnitt As System.Windows.Forms.PictureBox
    Friend WithEvents Gbx_Verbinder_Auflager As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Verbinder_AuflagerLinks90 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Verbinder_AuflagerRechts90 As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_Verbinder_aktuelleAnzahl As System.Windows.Forms.Label
    Friend WithEvents Lbl_Verbinder_BeschriftungaktuelleAnzahl As System.Windows.Forms.Label
    Friend WithEvents Btn_Verbinder_Symmetrie As System.Windows.Forms.Button
    Friend WithEvents Cbx_Verbinder_Verbindertyp As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Verbinder_Verbindertyp As System.Windows.Forms.Label
    Friend WithEvents Lbl_Bemessungsnorm_Label As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Tragfaehigkeit_Auswahl_zeit As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Tragfaehigkeit_AuswahlLFK As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Tragfaehigkeit_too As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Tragfaehigkeit_t0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Tragfaehigkeit_Auslastung As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Ten NumericUpDown fields are declared here, numbered from 10 down to 01. Value is a Decimal
    ''' held between Minimum and Maximum, which default to 0 and 100. Setting Value outside that
    ''' range throws ArgumentOutOfRangeException, and reading it into Double arithmetic needs a
    ''' conversion such as CDbl.
    ''' </summary>
    Friend WithEvents NumUp10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp09 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp08 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp07 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp06 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUp01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbl_Verbinder_Abstaende As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuItem_Bemessungsnorm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lbl_System_Bemessungsnorm As System.Windows.Forms.Label
    Friend WithEvents DIN10522008ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SIA2652003ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Eurocode5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lbl_Verbinder_EtaRandHolz As System.Windows.Forms.Label
    ''' <summary>
    ''' The EtaPanel type is written with its full namespace. Eleven fields of this type are
    ''' declared here, each WithEvents. Any of its events is bound to MainForm methods in the same
    ''' way as the standard controls.
    ''' </summary>
    Friend WithEvents EtaPanel_Verbinder_RandSpannung As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_Verbinder_EtaSchub As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Verbinder_SchubSpannung As BradaVan.Hbv.EtaPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents EtaPanel2 As BradaVan.Hbv.EtaPanel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a second run of ten NumericUpDown fields, numbered 1 to 10 in rising order. They are
    ''' separate objects from NumUp01 to NumUp10, so a change to one run does not touch the other.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' This second TabControl, with TabPage2 and TabPage3, is independent of the field named
    ''' TabControl. SelectedIndex and SelectedTab on one do not change the other.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Tragfaehigkeit_maxLFK_Moment As System.Windows.Forms.Label
    Friend WithEvents Lbl_Tragfaehigkeit_Schubspannung As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Tragfaehigkeit_Schubspannung As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_Tragfaehigkeit_Randpsannung As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Tragfaehigkeit_Randspannung As BradaVan.Hbv.EtaPanel
    Friend WithEvents Tbx_Tragfaehigkeit_Position As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Tragfaehigkeit_Position As System.Windows.Forms.Label
    ''' <summary>
    ''' TrackBar.Value is an Integer held between Minimum and Maximum. A position with a fractional
    ''' part has to be mapped to whole steps and back. Setting Value outside the range throws
    ''' ArgumentOutOfRangeException, so values coming from the position TextBox need clamping first.
    ''' </summary>
    Friend WithEvents TrackBar_Position As System.Windows.Forms.TrackBar
    Friend WithEvents Btn_Tragfaehigkeit_InDruckliste As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Gebrauchtauglichkeit_Durchbiegung As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Gebrauchstauglichkeit_Durchbiegungsanteil As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Durchbiegungsanteile As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Gebrauchtauglichkeit_Ausnutzung As System.Windows.Forms.Label
    Friend WithEvents Btn_ErgebnisseGebrauchstauglichkeitUebernehmen As System.Windows.Forms.Button
    Friend WithEvents Lbl_Durchbiegungsnachweis_Feld3 As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Durchbiegungsnachweis3 As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_Durchbiegungsnachweis_Feld2 As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Durchbiegungsnachweis2 As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_Durchbiegungsnachweis_Feld1 As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Durchbiegungsnachweis1 As BradaVan.Hbv.EtaPanel
    Friend WithEvents GroupBoxSchwingungsnachweis As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DurchbiegungsbegrenzungPerm As System.Windows.Forms.Label
    Friend WithEvents Lbl_DurchbiegungsbegrenzungRare As System.Windows.Forms.Label
    Friend WithEvents Lbl_Durchbiegungsbegrenzung_Rare2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_DurchbiegungsbegrenzungRare2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Durchbiegungsbegrenzung_Perm As System.Windows.Forms.Label
    Friend WithEvents Lbl_Durchbiegungsbegrenzung_Rare1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_DurchbiegungsbegrenzungPerm As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_DurchbiegungsbegrenzungRare1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Schwingungen_Durchbiegung As System.Windows.Forms.Label
    Friend WithEvents Lbl_Deckenbreite As System.Windows.Forms.Label
    Friend WithEvents Lbl_Flaechemasse As System.Windows.Forms.Label
    Friend WithEvents Tbx_Deckenbreite As System.Windows.Forms.TextBox
    Friend WithEvents tbx_Flaechenmasse As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Tbx_DurchbiegungSchwingung As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Daempfungsmasz As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Daempfungsmasz As System.Windows.Forms.Label
    Friend WithEvents Lbl_Schwingungen_Grenzwerte As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Schwingungen_Steifigkeit_Em As System.Windows.Forms.Label
    Friend WithEvents Tbx_Grenz_Schwingung_Durchbiegung As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Grenz_Sondernachweis2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Schwingungen_Einheit_Impuls As System.Windows.Forms.Label
    Friend WithEvents Tbx_Sondernachweis2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Schwingungen_Impuls As System.Windows.Forms.Label
    Friend WithEvents Tbx_Grenz_Sondernachweis1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Schwingungen_Einheit_Einzellastdurchbiegung As System.Windows.Forms.Label
    Friend WithEvents Tbx_Sondernachweis1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Schwingungen_Einzellastdurchbiegung As System.Windows.Forms.Label
    Friend WithEvents Tbx_Grenz_Eigenfrequenz As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Tbx_Eigenfrequenz As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Schwingungen_Eigenfrequenz As System.Windows.Forms.Label
    Friend WithEvents Btn_Schwingungsnachweis As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Bild_Deckenbreite As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents is allowed only for a class or interface type. The Deflection type is written
    ''' with its full namespace and held in a field named Durchbiegung, so its events can be bound
    ''' to MainForm methods through Handles clauses.
    ''' </summary>
    Friend WithEvents Durchbiegung As BradaVan.Hbv.Deflection
    Friend WithEvents GrpBox_Ausgabe_Seitenkopf As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Ausgabe_LogoLaden As System.Windows.Forms.Button
    Friend WithEvents PictureBox_Firmenlogo As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Ausdruck_Position As System.Windows.Forms.Label
    Friend WithEvents Lbl_Ausdruck_Projekt As System.Windows.Forms.Label
    Friend WithEvents Btn_Ausdruck_SeitenkopfSpeichern As System.Windows.Forms.Button
    Friend WithEvents Btn_Ausdruck_SeitenkopfLaden As System.Windows.Forms.Button
    ''' <summary>
    ''' RichTextBox.Text returns the plain characters without formatting, while Rtf returns the
    ''' formatted content. LoadFile and SaveFile use RTF by default unless another
    ''' RichTextBoxStreamType is passed, so a stored header keeps its formatting only when it goes
    ''' through Rtf or those RTF calls.
    ''' </summary>
    Friend WithEvents RichTextBox_Seitenkopf As System.Windows.Forms.RichTextBox
    Friend WithEvents Tbx_Ausdruck_Position As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Ausdruck_Projekt As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Ausdruck_Drucken As System.Windows.Forms.Button
    Friend WithEvents MenuItem_Sprache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Benutzerwerkstoffe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Doks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' As with the other combo boxes, an empty SelectedIndex of -1 must be handled before the
    ''' chosen entry is used.
    ''' </summary>
    Friend WithEvents Cbx_BS_Dauer As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_BS_Brandschutznorm As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Nachweis_des_Brandschutzes As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Pic_Schubdeckung As System.Windows.Forms.Label
    Friend WithEvents PictureBox_BS_Schubdeckung As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_BS_ideellerRestquerschnitt As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_BS_geforderte_BS_Dauer As System.Windows.Forms.Label
    Friend WithEvents Btn_BS_Nachweis_fuehren As System.Windows.Forms.Button
    Friend WithEvents GroupBox_BS_Kennwerte As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS__String_Abbrandtrate As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Pic_Restquerschnitt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_E_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fv_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_ft_90_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_ft_0_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fc_90_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fc_0_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fm_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Abbrandrate As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_BS_Schubspannung As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_BS_AusnutzungSchub As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_BS_Randspannung As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_BS_AusnutzungRandspannung As System.Windows.Forms.Label
    Friend WithEvents Cbx_System_Beton_Materialnorm As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_System_Beton_Materialnorm As System.Windows.Forms.Label
    Friend WithEvents Lbl_Belastung_Normauswahl As System.Windows.Forms.Label
    Friend WithEvents Cbx_Belastung_Normauswahl As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Stahlbetonnachweis_Eingangswerte As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Stahlbeton_MaszgLKStb As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stahlbeton_Bezeichnung_MaszgLKStb As System.Windows.Forms.Label
    Friend WithEvents PictureBox_SkizzeStb As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_LegendeStahlbeton As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Stahlbeton_Ueberschrift As System.Windows.Forms.Label
    Friend WithEvents Tbx_Stb_ZugfestigkeitStahl As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Bezeichnung_Stahlfestigkeit As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_DruckfestigkeitBeton As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Festigkeitsklasse As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Bezeichnung_DruckfestigkeitBeton As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Bezeichnung_Festigkeitsklasse As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Bezeichnung_Ned As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Bezeichnung_Med As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_Schnittgroessen As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Ned As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Med As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_Stabdurchmesser_Laengs As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_Stabstahl_Geometrie As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Cbx_Stb_StabdurchmesserLaengs As System.Windows.Forms.ComboBox
    Friend WithEvents Cbx_Stb_Betondeckung As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Zs1 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Bezeichnung_MuehEds As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_Warnung As System.Windows.Forms.Label
    Friend WithEvents Tbx_Stb_MuehEds As System.Windows.Forms.TextBox
    Friend WithEvents GrpBox_Bewehrungswahl As System.Windows.Forms.GroupBox
    Friend WithEvents Tbx_ErfAs As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_StbBeton_StabdurchmesserTragrichtung As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_ErfLaengsbewehrung As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_VorhLaengsbewehrung As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_StababstandTragrichtung As System.Windows.Forms.Label
    Friend WithEvents Tbx_Stb_vorhLaengsbewehrung As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Stb_StababstandLaengs As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Stb_DurchmesserLaengsbewehrung As System.Windows.Forms.TextBox
    Friend WithEvents Cbx_Stb_StabdurchmesserQuer As System.Windows.Forms.ComboBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_VorhQuerbewehrung As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_StababstandQuerrichtung As System.Windows.Forms.Label
    Friend WithEvents Tbx_Stb_vorhQuerbewehrung As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Stb_StababstandQuer As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Stb_ErfQuerbewehrung As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_StbBeton_StabdurchmesserQuerrichtung As System.Windows.Forms.Label
    Friend WithEvents Lbl_StbBeton_ErfQuerbewehrung As System.Windows.Forms.Label
    ''' <summary>
    ''' Every image in an ImageList is stored at the list's single ImageSize and ColorDepth. A
    ''' larger image added to it is scaled down to that size, so the smileys appear at the size set
    ''' on the list, not at their source size.
    ''' </summary>
    Friend WithEvents ImageList_Smileys As System.Windows.Forms.ImageList
    Friend WithEvents Lbl_StahlbetonSmileyLaengsbewehrung As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stb_NachweisOK As System.Windows.Forms.Label
    ''' <summary>
    ''' These four PictureBox fields stand side by side. Each shows only what is put in its Image
    ''' property, and a box whose Image is Nothing draws just its background.
    ''' </summary>
    Friend WithEvents PictureBox_SmileySchwingungDurchbiegung As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SmileySchwingungImpuls As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SmileySchwingungEinzelkraft As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_SmileySchwingungEigenfrequenz As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Schwingungen_NachweisOK As System.Windows.Forms.Label
    Friend WithEvents TabPage_Info As System.Windows.Forms.TabPage
    ''' <summary>
    ''' WebBrowser.Navigate returns before the page is loaded. The document can only be read after
    ''' the DocumentCompleted event, and navigating again before then abandons the earlier load.
    ''' </summary>
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents GroupBox_SS_Eingabe As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Btn_EmpfehlungDurchbiegung As System.Windows.Forms.Button
    Friend WithEvents Lbl_Verbinder_EtaSchraubenumriss As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Verbinder_Schraubenumriss As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_SS_TSD As System.Windows.Forms.Label
    Friend WithEvents Tbx_Schall_Ln_w As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Schall_Publikation As System.Windows.Forms.Button
    Friend WithEvents GroupBox_DrucklisteTragfaehigkeit As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ListView.SelectedItems changes as items are removed. Removing them inside a For Each over
    ''' that collection throws InvalidOperationException, so removal code has to work on a copy or
    ''' go by index from the end.
    ''' </summary>
    Friend WithEvents ListViewPrintGZT As System.Windows.Forms.ListView
    Friend WithEvents CheckBox_Druck_DrucklisteGZT As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_DrucklisteGebrauchstauglichkeit As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_RemovePrintElementsGGT As System.Windows.Forms.Button
    ''' <summary>
    ''' This list is separate from ListViewPrintGZT. Its items, selection and checked state are kept
    ''' apart from that list.
    ''' </summary>
    Friend WithEvents ListViewPrintGGT As System.Windows.Forms.ListView
    Friend WithEvents CheckBox_Druck_DrucklisteGGT As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_RemovePrintElementsGZT As System.Windows.Forms.Button
    Friend WithEvents GroupBox_ZuDruckendeElemente As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_BrandschutzDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_StbDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_SchallschutzDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_SchwingungDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_System_Material_Hinweise As System.Windows.Forms.Label
    Friend WithEvents PicBox_Schubdeckung As System.Windows.Forms.PictureBox
    Friend WithEvents PicBox_Verbinderanordnung As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem_Zulassung As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file. Any other result
    ''' leaves no chosen file. FileName keeps its last value between calls on the same dialog
    ''' object.
    ''' </summary>
    Friend WithEvents OpenFileDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDlg As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A ContextMenuStrip appears only on controls whose ContextMenuStrip property is set to it.
    ''' The export_dxf item is reachable only through those controls.
    ''' </summary>
    Friend WithEvents ContextMenuStrip_DXF As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents export_dxf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeutschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrenshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lbl_Verbinderanordnung_Optimierungsbereiche As System.Windows.Forms.Label
    Friend WithEvents Cbx_Verbinderanordnung_OptiBereiche As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Export_Dxf As System.Windows.Forms.Button
    ''' <summary>
    ''' This SaveFileDialog is a separate instance from SaveFileDlg. Its Filter, InitialDirectory
    ''' and last FileName are independent, so setting one dialog up does not change the other.
    ''' </summary>
    Friend WithEvents SaveFileDialog_dxf As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Lbl_System_Abspriessung As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStripMenuItem.Checked is not mutually exclusive. Keeping exactly one of the standard
    ''' menu items checked takes code that clears the others when one is chosen.
    ''' </summary>
    Friend WithEvents NTC2008ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btn_Verbinderanordnung_Berechnung As System.Windows.Forms.Button
    Friend WithEvents TabPage_Biegezug As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_Stuetzbewehrung As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Six DataGridViewTextBoxColumn fields follow, each WithEvents. Their cells hold Object
    ''' values, so numbers read from them need converting, and empty cells can hold Nothing or
    ''' DBNull.
    ''' </summary>
    Friend WithEvents DGV_BrandschutzStb As System.Windows.Forms.DataGridView
    Friend WithEvents Feuerwiderstandsklasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Plattendicke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents a As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents psi1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents psi2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Herkunft As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_MaxLfk_Querkraft As System.Windows.Forms.Label
    Friend WithEvents Lbl_Tragfaehigkeit_maxLFK_Querkraft As System.Windows.Forms.Label
    Friend WithEvents Lbl_MaxLfk_Biegemoment As System.Windows.Forms.Label
    ''' <summary>
    ''' The ImageComboBox type is written with its full namespace. Both fields of this type are
    ''' WithEvents, so selection handling for them works through Handles clauses like the standard
    ''' combo boxes.
    ''' </summary>
    Friend WithEvents ImageCmbDeckentypen As BradaVan.Hbv.ImageComboBox
    ''' <summary>
    ''' This list is separate from ImageList_Smileys and has its own ImageSize. Images placed in it
    ''' are scaled to that size.
    ''' </summary>
    Friend WithEvents ImageList_Aufbau As System.Windows.Forms.ImageList
    Friend WithEvents ImageCmbAufbauten As BradaVan.Hbv.ImageComboBox
    Friend WithEvents Lbl_SS_Deckentyp As System.Windows.Forms.Label
    Friend WithEvents Lbl_SS_Deckenaufbau As System.Windows.Forms.Label
    Friend WithEvents PicBox_SS_Aufbau As System.Windows.Forms.PictureBox
    Friend WithEvents PicBox_SS_Typ As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_SS_Uebernehmen As System.Windows.Forms.Button
    Friend WithEvents Lbl_Stuetzbereich_HinweisEinfeld As System.Windows.Forms.Label
    Friend WithEvents Lbl_Belastung_HinweisMontage As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Btn_update As System.Windows.Forms.Button
    Friend WithEvents Lbl_Belastung_Hinweis_LF1 As System.Windows.Forms.Label
    Friend WithEvents PolishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETA130699VBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is parsed like the other numeric TextBox inputs, with the same empty-text and culture
    ''' rules.
    ''' </summary>
    Friend WithEvents Tbx_System_Holzwichte As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_System_Holzwichte As System.Windows.Forms.Label
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lbl_Schwingungen_Steifigkeit As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label

#Region "Declarations"
    ''' <summary>
    ''' A Public Const is implicitly Shared and is read as MainForm.Version. Its value is copied
    ''' into any assembly that references it, so those assemblies show the new text only after they
    ''' are rebuilt.
    ''' </summary>
    Public Const Version As String = "5.1.9 © 2015-10-21"

    ''' <summary>
    ''' Concatenating nl puts the platform's carriage return and line feed pair into a String, just
    ''' as ControlChars.NewLine does.
    ''' </summary>
    Public Const nl As String = ControlChars.NewLine ' Abkürzung für Zeilenumbruch

    ''' <summary>
    ''' Integer constant. PrintFactor_kompakt, at 5, is 2.5 times this value.
    ''' </summary>
    Public Const PrintFactor As Integer = 2 ' Skalierfaktor für den Strichstärkendruck

    Public Const PrintFactor_kompakt As Integer = 5  '!!! Bei der kompakten Ausgabe ändern   Skalierfaktor für den Strichstärkendruck

    ''' <summary>
    ''' Integer constant. With the / operator VB divides two Integers into a Double, so Seitenbreite
    ''' / Resolution gives 6.0. With the \ operator the result is a truncated Integer, so
    ''' Seitenhoehe \ Resolution gives 8 where / gives about 8.67.
    ''' </summary>
    Public Const Resolution As Integer = 300 ' dpi

    ''' <summary>
    ''' Integer constant. Dividing by Resolution as above gives 6.0, and the page ratio Seitenhoehe
    ''' / Seitenbreite is 2600 / 1800, about 1.44.
    ''' </summary>
    Public Const Seitenbreite As Integer = 1800

    Public Const Seitenhoehe As Integer = 2600

    ''' <summary>
    ''' Plotbreite is 2.5 times Seitenbreite (4500 against 1800), while Plothoehe equals Seitenhoehe
    ''' at 2600. The plot area is therefore wider than the page area but just as high.
    ''' </summary>
    Public Const Plotbreite As Integer = 4500

    Public Const Plothoehe As Integer = 2600

    ''' <summary>
    ''' This Private String holds Nothing until something is assigned. Code comparing it must allow
    ''' for Nothing before the first assignment.
    ''' </summary>
    Private langindex As String
    ''' <summary>
    ''' This Public Bitmap is Nothing until an image is assigned, so drawing code must test it
    ''' first. Bitmap is IDisposable: whoever replaces the image decides when the old one's GDI+
    ''' resources are released.
    ''' </summary>
    Public Firmenlogo As Bitmap
    ''' <summary>
    ''' Sprachdaten is a reference field that stays Nothing until an object is assigned. Any member
    ''' access through Sprache before then throws NullReferenceException.
    ''' </summary>
    Public Sprache As Sprachdaten ' Objekt zur Sprachversorgung
    ''' <summary>
    ''' This Public String holds Nothing until set, not an empty String. Code that builds text from
    ''' it must allow for that.
    ''' </summary>
    Public Projekt As String

    ''' <summary>
    ''' Like Projekt, this Public String is Nothing until assigned.
    ''' </summary>
    Public Normstring As String

    ''' <summary>
    ''' Friend gives code anywhere in the assembly read and write access, so the value of Norm and
    ''' StbNorm can change outside MainForm between two calls here.
    ''' </summary>
    Friend Norm As Bemessungsnormen
    Friend StbNorm As StbNormen

    ''' <summary>
    ''' These DataSet fields are Nothing until assigned. Tables inside a DataSet are reached by name
    ''' or index, and looking up a table name that is not present returns Nothing instead of
    ''' throwing.
    ''' </summary>
    Private Holzwerkstoffe As DataSet
    Private Betonwerkstoffe As DataSet
    Private Lastbeiwerte As DataSet

    ''' <summary>
    ''' In VB one As clause applies to every name before it, so both variables are Double. Both
    ''' start at 0.0 until a value is assigned.
    ''' </summary>
    Private Innenlagerposition1, Innenlagerposition2 As Double

    ''' <summary>
    ''' These Private Bitmap fields are Nothing until assigned. Each is separate from the print_
    ''' field with the matching name below, so filling one does not fill the other.
    ''' </summary>
    Private Querschnitt_ohneVB As Bitmap
    Private Querschnitt_mitVB As Bitmap
    Private Laengsschnitt As Bitmap
    Private VB_Anordnung As Bitmap
    Private VB_Schubdeckung As Bitmap
    Private LastGrafik As Bitmap
    Private Querschnitt_BS As Bitmap
    Private Schubdeckung_BS As Bitmap
    Private Bewehrung As Bitmap
    Private StahlbetonGrafik As Bitmap

    ' Bitmapcontainer für Ausdruck
    Public print_Querschnitt_ohneVB As Bitmap
    ''' <summary>
    ''' Like print_Querschnitt_ohneVB on the line above, this is a Public Bitmap that code outside
    ''' MainForm can read or replace. It holds Nothing until an image is assigned.
    ''' </summary>
    Public print_Querschnitt_mitVB As Bitmap
    Public print_Laengsschnitt As Bitmap
    Public print_VB_Anordnung As Bitmap
    ''' <summary>
    ''' Unlike its neighbours, this field uses the plot_ prefix. It is a separate Bitmap field from
    ''' print_VB_Anordnung, and it too holds Nothing until assigned.
    ''' </summary>
    Public plot_VB_Anordnung As Bitmap

    Public print_VB_Schubdeckung As Bitmap
    Public print_LastGrafik As Bitmap
    Public print_Querschnitt_BS As Bitmap
    Public print_Schubdeckung_BS As Bitmap
    ''' <summary>
    ''' Unlike the other print_ containers, this field is Private, so only code inside MainForm can
    ''' read or assign it.
    ''' </summary>
    Private print_Bewehrung As Bitmap
    Public print_StahlbetonGrafik As Bitmap
    Public print_Schwingung As Bitmap
    ''' <summary>
    ''' Like the other print_ fields, this is Nothing until an image is assigned. Code that uses
    ''' these bitmaps has to test each one before drawing it.
    ''' </summary>
    Public print_Schallschutz As Bitmap

#End Region

End Class
