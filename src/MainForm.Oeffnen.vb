' Loads a saved beam project from an XML file when the open menu item is clicked while the first
' tab is shown. The file is read into a DataSet, and its metadata decides whether loading goes on:
' a different timber code stops it, while a different version only warns. Most tables are read
' from row 0 into form controls. Loading-case rows become Lastfall objects in HbvTraeger, and
' reinforcement rows fill its per-point arrays. FlagInitialized stays False while the controls are
' filled, and afterwards validation and several event handlers are called directly so dependent
' state is rebuilt from the loaded values.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.ComponentModel
Imports System.Math
Imports System.Xml


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Klassenvariablen "

#Region " __________ Menüpunkte __________ "
    ''' <summary>
    ''' Menüpunkt Datei öffnen
    ''' </summary>
    Private Sub MenuItem_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_open.Click
        ' Loading only goes ahead when the selected tab has the same name as the first tab;
        ' otherwise the user gets a message at the end and nothing is touched.
        If (TabControl.SelectedTab.Name = TabControl.TabPages(0).Name) Then

            '-------------- NEU: Datei öffnen ------------------------------------------
            If (OpenFileDlg.ShowDialog = Windows.Forms.DialogResult.OK) Then
                ' Unless the file carries its own schema, ReadXml infers the tables and gives them
                ' string columns, which is why the numbers below go through Double.Parse,
                ' Single.Parse, Decimal.Parse, CInt and CBool.
                Dim ds As New DataSet("Hbv5Data")
                ' A new CultureInfo("") is the invariant culture and can be changed. With "." as
                ' the decimal separator, stored numbers parse the same under any user locale, e.g.
                ' "4500.5" never becomes 45005.
                Dim myCI As New CultureInfo("")
                myCI.NumberFormat.NumberDecimalSeparator = "."

                ' Any failure while opening or parsing the file shows the loading-failed message
                ' and leaves the sub before any control or model value has changed.
                Try
                    Dim readerSettings As New XmlReaderSettings()
                    ' With DTDs prohibited and no resolver, the reader fetches no external
                    ' resource, and a file that contains a DTD throws here and ends in the catch
                    ' below.
                    readerSettings.DtdProcessing = DtdProcessing.Prohibit
                    readerSettings.XmlResolver = Nothing
                    Using reader As XmlReader = XmlReader.Create(OpenFileDlg.FileName, readerSettings)
                        ds.ReadXml(reader)
                    End Using
                Catch
                    MsgBox(Sprache.EM_LoadingFileFailed)
                    Exit Sub
                End Try

                ' The timber construction code stored in the file must match the active Norm
                ' exactly as text; on a mismatch the stored code is shown and the sub exits with
                ' the form unchanged.
                Dim SaveNorm As String = ds.Tables("metadata").Rows(0).Item("timberconstructioncode").ToString
                If Not Norm.ToString = SaveNorm Then
                    MsgBox(Sprache.EM_OpenNorm & nl & SaveNorm, MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Cleared only after both exits above, so a rejected file leaves the flag as it
                ' was; it is set True again once all controls are filled.
                FlagInitialized = False
                ' A different version only produces a warning showing the stored version and date;
                ' loading continues.
                If Version <> ds.Tables("metadata").Rows(0).Item("version").ToString Then
                    MsgBox(Sprache.EM_OldVersion & " " & ds.Tables("metadata").Rows(0).Item("version").ToString & " (c) " & ds.Tables("metadata").Rows(0).Item("date").ToString)
                End If

                ' Print data has its own Try: if a table or column is missing, the fields assigned
                ' before the failure keep their new values and the rest keep their old ones.
                Try
                    Projekt = ds.Tables("printdata").Rows(0).Item("project").ToString
                    Me.Tbx_Ausdruck_Projekt.Text = ds.Tables("printdata").Rows(0).Item("project").ToString

                    Pos = ds.Tables("printdata").Rows(0).Item("position").ToString
                    Me.Tbx_Ausdruck_Position.Text = ds.Tables("printdata").Rows(0).Item("position").ToString

                    Me.RichTextBox_Seitenkopf.Text = ds.Tables("printdata").Rows(0).Item("company").ToString
                    Me.RichTextBox_Seitenkopf.RightToLeft = Windows.Forms.RightToLeft.Yes

                Catch
                End Try

                ' Stored values are divided by 1000 and shown with three decimals, e.g. a stored
                ' 4500 appears as "4.500". Schalungsdicke and Schalungswichte are shown without
                ' scaling.
                Me.Tbx_System_Stuetzweite.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("stuetzweite"), myCI) / 1000).ToString("0.000")
                Me.Tbx_System_Schalungsdicke.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("schalungsdicke"), myCI)).ToString("0.0")
                Me.Tbx_System_Achsabstand.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("achsabstand"), myCI) / 1000).ToString("0.000")
                Me.Tbx_System_Schalungswichte.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("schalungswichte"), myCI)).ToString("0.00")

                ' Each inner support has its own exists flag, and its position is scaled by 1000
                ' in the same way as the span.
                Me.CheckBox_System_Innenlager1.Checked = CBool(ds.Tables("geometry").Rows(0).Item("innenlager1_exists"))
                Me.Tbx_System_Innenlager1.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("innenlager1_position"), myCI) / 1000).ToString("0.000")
                Me.CheckBox_System_Innenlager2.Checked = CBool(ds.Tables("geometry").Rows(0).Item("innenlager2_exists"))
                Me.Tbx_System_Innenlager2.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("innenlager2_position"), myCI) / 1000).ToString("0.000")

                ' Exactly one of the two propping radio buttons is set True from the stored flag.
                If CBool(ds.Tables("geometry").Rows(0).Item("abgespriesst")) Then
                    Me.RadioBtn_System_BalkenAbgespriesst.Checked = True
                Else
                    Me.RadioBtn_System_BalkenNichtAbgespriesst.Checked = True
                End If

                ' Both cross-section radio buttons are set from the same stored flag, so one ends
                ' up checked and the other unchecked.
                Me.RadioBtn_System_Dippelbaum.Checked = CBool(ds.Tables("geometry").Rows(0).Item("isdippelbaum"))
                Me.RadioBtn_System_Rechteckquerschnitt.Checked = Not CBool(ds.Tables("geometry").Rows(0).Item("isdippelbaum"))

                ' Beam dimensions and slab thickness are divided by 10 and shown with two
                ' decimals, e.g. a stored 160 gives "16.00".
                Me.Tbx_System_Balkenbreite.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("balkenbreite"), myCI) / 10).ToString("0.00")
                Me.Tbx_System_Balkenhoehe.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("balkenhoehe"), myCI) / 10).ToString("0.00")
                Me.Tbx_System_Radius.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("balkenradius"), myCI) / 10).ToString("0.00")
                Me.Tbx_System_Plattendicke.Text = (Double.Parse(ds.Tables("geometry").Rows(0).Item("plattendicke"), myCI) / 10).ToString("0.00")
                ' The deflection-limit labels and combo texts are copied as stored text. The
                ' column keys must match the saved element names exactly, including their
                ' spelling.
                Me.Lbl_Durchbiegungsbegrenzung_Rare1.Text = ds.Tables("geometry").Rows(0).Item("duchbiegungsgrenzformel_rare1").ToString
                Me.Lbl_Durchbiegungsbegrenzung_Rare2.Text = ds.Tables("geometry").Rows(0).Item("duchbiegungsgrenzformel_rare2").ToString
                Me.Lbl_Durchbiegungsbegrenzung_Perm.Text = ds.Tables("geometry").Rows(0).Item("duchbiegungsgrenzformel_perm").ToString
                Me.ComboBox_DurchbiegungsbegrenzungRare1.Text = ds.Tables("geometry").Rows(0).Item("duchbiegungsgrenzwert_rare1").ToString
                Me.ComboBox_DurchbiegungsbegrenzungRare2.Text = ds.Tables("geometry").Rows(0).Item("duchbiegungsgrenzwert_rare2").ToString
                Me.ComboBox_DurchbiegungsbegrenzungPerm.Text = ds.Tables("geometry").Rows(0).Item("duchbiegungsgrenzwert_perm").ToString

                ' In this Try the first failing index stops the remaining assignments, so the
                ' combos before it keep the loaded index and those after it keep their old one.
                Try
                    Me.Cbx_System_Materialnorm.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("holzmaterialnorm"))
                    Me.Cbx_System_Festigkeitsklasse.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("festigkeitsklasse"))
                    Me.Cbx_System_Nkl.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("nutzungsklasse"))
                    Me.Cbx_System_Beton_Materialnorm.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("betonmaterialnorm"))
                    Me.Cbx_System_FestigkeitsklasseBeton.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("betonfestigkeitsklasse"))
                    Me.Cbx_Stb_Betondeckung.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("c_nom"))
                    Me.Cbx_Stb_StabdurchmesserLaengs.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("Stabddurchmesser_laengs"))
                    Me.Cbx_Stb_StabdurchmesserQuer.SelectedIndex = CInt(ds.Tables("comboindex").Rows(0).Item("Stabddurchmesser_quer"))


                Catch
                End Try

                Me.Tbx_Belastung_Endschwindmass.Text = CType(ds.Tables("material").Rows(0).Item("schwinddehnung"), String)

                ' Declared outside the loops so the old-format branch can reset and reuse it for
                ' each loading case.
                Dim kategorieIndex As Integer = 0

                ' ------- Lastfälle ----------------------
                Me.HbvTraeger.Lastfaelle.Clear()

                ' This is a text comparison with the literal, not a numeric one. A stored version
                ' that sorts before it, e.g. "5.1.6 ..." (since '6' < '7'), takes the old branch,
                ' where kategorie holds a category name; all others read kategorie as an index.
                If ds.Tables("metadata").Rows(0).Item("version").ToString < "5.1.7 © 2013-07-05" Then
                    Try 'Altversionen der .hb5-Datei
                        ' Each loadingcase row becomes one Lastfall, added in file order.
                        For Each dr As DataRow In ds.Tables("loadingcase").Rows
                            Dim kled As Enums.KLED
                            Dim lf As Lastfall

                            ' Stored duration codes 1 to 4 map to staendig, lang, mittel and kurz;
                            ' any other number, such as 0 or 5, gives sehr_kurz.
                            Select Case (CInt(dr.Item("kled")))
                                Case 1
                                    kled = Enums.KLED.staendig
                                Case 2
                                    kled = Enums.KLED.lang
                                Case 3
                                    kled = Enums.KLED.mittel
                                Case 4
                                    kled = Enums.KLED.kurz
                                Case Else
                                    kled = Enums.KLED.sehr_kurz
                            End Select
                            ' Reset for each row so every category search starts at the first row
                            ' of the "Eurocode 0" table.
                            kategorieIndex = 0
                            ' 1. lastbeiwerte auf kategorieIndex und 2. Beiwerte einlesen
                            Dim drow As DataRow
                            ' kategorieIndex counts the rows passed before the first row whose name
                            ' in any of the five languages equals the stored category, so it ends
                            ' up as that row's index. Example: a match in the third row gives 2.
                            ' With no match it equals the row count of "Eurocode 0".
                            For Each drow In Lastbeiwerte.Tables("Eurocode 0").Rows
                                ' Comparing against all five language columns lets a category name
                                ' saved under any of these languages resolve to the same row.
                                If drow.Item("german").ToString = dr.Item("kategorie").ToString _
                                    Or drow.Item("french").ToString = dr.Item("kategorie").ToString _
                                    Or drow.Item("english").ToString = dr.Item("kategorie").ToString _
                                    Or drow.Item("italian").ToString = dr.Item("kategorie").ToString _
                                    Or drow.Item("polish").ToString = dr.Item("kategorie").ToString Then
                                    Exit For
                                Else
                                    kategorieIndex += 1
                                End If
                            Next


                            ' Typ "1" builds a Gleichlast without position, "2" an Einzellast with
                            ' position, and any other value a Blocklast with position and length.
                            ' All three get the raw stored span and axis spacing, not the scaled
                            ' values shown in the text boxes.
                            Select Case dr.Item("typ").ToString
                                Case "1"
                                    lf = New Gleichlast(CInt(dr.Item("nr")), _
                                                        Single.Parse(dr.Item("betrag"), myCI), _
                                                        CBool(dr.Item("montagezustand")), _
                                                        kled, _
                                                        kategorieIndex, _
                                                        Single.Parse(dr.Item("psi0"), myCI), _
                                                        Single.Parse(dr.Item("psi1"), myCI), _
                                                        Single.Parse(dr.Item("psi2"), myCI), _
                                                        dr.Item("herkunft").ToString, _
                                                        ds.Tables("geometry").Rows(0).Item("stuetzweite"), ds.Tables("geometry").Rows(0).Item("achsabstand"))
                                Case "2"
                                    lf = New Einzellast(CInt(dr.Item("nr")), _
                                       Single.Parse(dr.Item("betrag"), myCI), _
                                       CInt(dr.Item("position")), _
                                       CBool(dr.Item("montagezustand")), _
                                       kled, _
                                       kategorieIndex, _
                                       Single.Parse(dr.Item("psi0"), myCI), _
                                       Single.Parse(dr.Item("psi1"), myCI), _
                                       Single.Parse(dr.Item("psi2"), myCI), _
                                       dr.Item("herkunft").ToString, _
                                       ds.Tables("geometry").Rows(0).Item("stuetzweite"), ds.Tables("geometry").Rows(0).Item("achsabstand"))
                                Case Else 'Typ=3
                                    lf = New Blocklast(CInt(dr.Item("nr")), _
                                       Single.Parse(dr.Item("betrag"), myCI), _
                                       CInt(dr.Item("position")), _
                                       CInt(dr.Item("laenge")), _
                                       CBool(dr.Item("montagezustand")), _
                                       kled, _
                                       kategorieIndex, _
                                       Single.Parse(dr.Item("psi0"), myCI), _
                                       Single.Parse(dr.Item("psi1"), myCI), _
                                       Single.Parse(dr.Item("psi2"), myCI), _
                                       dr.Item("herkunft").ToString, _
                                       ds.Tables("geometry").Rows(0).Item("stuetzweite"), ds.Tables("geometry").Rows(0).Item("achsabstand"))
                            End Select

                            ' An error in any row ends the loop with the loading-failed message.
                            ' Cases added before that row stay in the list.
                            Me.HbvTraeger.Lastfaelle.Add(lf)
                        Next
                    Catch
                        ' The loop ends at the failing row, but loading of the remaining tabs
                        ' continues.
                        MsgBox(Sprache.EM_LoadingFileFailed)
                    End Try
                Else 'Neue Version der .hb5-Datei
                    Try
                        For Each dr As DataRow In ds.Tables("loadingcase").Rows
                            Dim kled As Enums.KLED
                            Dim lf As Lastfall

                            Select Case (CInt(dr.Item("kled")))
                                Case 1
                                    kled = Enums.KLED.staendig
                                Case 2
                                    kled = Enums.KLED.lang
                                Case 3
                                    kled = Enums.KLED.mittel
                                Case 4
                                    kled = Enums.KLED.kurz
                                Case Else
                                    kled = Enums.KLED.sehr_kurz
                            End Select

                            Select Case dr.Item("typ").ToString
                                Case "1"
                                    ' In the newer format kategorie is converted directly with
                                    ' CInt; text that is not a number throws and ends the loop
                                    ' with the loading-failed message.
                                    lf = New Gleichlast(CInt(dr.Item("nr")), _
                                                        Single.Parse(dr.Item("betrag"), myCI), _
                                                        CBool(dr.Item("montagezustand")), _
                                                        kled, _
                                                        CInt(dr.Item("kategorie")), _
                                                        Single.Parse(dr.Item("psi0"), myCI), _
                                                        Single.Parse(dr.Item("psi1"), myCI), _
                                                        Single.Parse(dr.Item("psi2"), myCI), _
                                                        dr.Item("herkunft").ToString, _
                                                        ds.Tables("geometry").Rows(0).Item("stuetzweite"), ds.Tables("geometry").Rows(0).Item("achsabstand"))
                                Case "2"
                                    lf = New Einzellast(CInt(dr.Item("nr")), _
                                       Single.Parse(dr.Item("betrag"), myCI), _
                                       CInt(dr.Item("position")), _
                                       CBool(dr.Item("montagezustand")), _
                                       kled, _
                                       CInt(dr.Item("kategorie")), _
                                       Single.Parse(dr.Item("psi0"), myCI), _
                                       Single.Parse(dr.Item("psi1"), myCI), _
                                       Single.Parse(dr.Item("psi2"), myCI), _
                                       dr.Item("herkunft").ToString, _
                                       ds.Tables("geometry").Rows(0).Item("stuetzweite"), ds.Tables("geometry").Rows(0).Item("achsabstand"))
                                Case Else 'Typ=3
                                    lf = New Blocklast(CInt(dr.Item("nr")), _
                                       Single.Parse(dr.Item("betrag"), myCI), _
                                       CInt(dr.Item("position")), _
                                       CInt(dr.Item("laenge")), _
                                       CBool(dr.Item("montagezustand")), _
                                       kled, _
                                       CInt(dr.Item("kategorie")), _
                                       Single.Parse(dr.Item("psi0"), myCI), _
                                       Single.Parse(dr.Item("psi1"), myCI), _
                                       Single.Parse(dr.Item("psi2"), myCI), _
                                       dr.Item("herkunft").ToString, _
                                       ds.Tables("geometry").Rows(0).Item("stuetzweite"), ds.Tables("geometry").Rows(0).Item("achsabstand"))
                            End Select
                            Me.HbvTraeger.Lastfaelle.Add(lf)
                        Next
                    Catch
                        MsgBox(Sprache.EM_LoadingFileFailed)
                    End Try
                End If

                ' ------------ Tab 3 Verbinder -------------------
                Me.Cbx_Verbinder_Verbindertyp.SelectedIndex = CInt(ds.Tables("fasterners").Rows(0).Item("verbindertyp"))

                ' The row-count list is rebuilt as 1 to moeglichereihen. A stored value of 0 or
                ' less leaves the list empty.
                Me.Cbx_Verbinder_Reihenanzahl.Items.Clear()
                For iReihen As Integer = 1 To CInt(ds.Tables("fasterners").Rows(0).Item("moeglichereihen"))
                    Me.Cbx_Verbinder_Reihenanzahl.Items.Add(iReihen)
                Next
                ' Item k sits at index k-1, e.g. 3 stored rows selects index 2. The model's row
                ' count is then set directly from the same value.
                Me.Cbx_Verbinder_Reihenanzahl.SelectedIndex = CInt(ds.Tables("fasterners").Rows(0).Item("verbinderreihen")) - 1
                Me.HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen = CInt(ds.Tables("fasterners").Rows(0).Item("verbinderreihen"))

                ' Stored zone counts map to combo indices as 1→0, 2→1, 4→2 and 5→3; every other
                ' value, including 3, selects index 4.
                Select Case ds.Tables("fasterners").Rows(0).Item("optibereiche").ToString
                    Case "1"
                        Me.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 0
                    Case "2"
                        Me.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 1
                    Case "4"
                        Me.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 2
                    Case "5"
                        Me.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 3
                    Case Else
                        Me.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 4
                End Select

                Me.CheckBox_Verbinder_AuflagerLinks90.Checked = CBool(ds.Tables("fasterners").Rows(0).Item("links90"))
                Me.CheckBox_Verbinder_AuflagerRechts90.Checked = CBool(ds.Tables("fasterners").Rows(0).Item("rechts90"))
                ' As above, the button to check is set True; its handler reads Gleichverteilung.
                Me.RadioButton_Verbinder_Gleichverteilung.Checked = Not CBool(ds.Tables("fasterners").Rows(0).Item("querverteilung_bsopti"))
                Me.RadioButton_Verbinder_Brandschutzverteilung.Checked = CBool(ds.Tables("fasterners").Rows(0).Item("querverteilung_bsopti"))

                ' Assigning a NumericUpDown value outside its Minimum and Maximum throws
                ' ArgumentOutOfRangeException, and no Try surrounds these assignments.
                Me.NumUp01.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num01"), myCI)
                Me.NumUp02.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num02"), myCI)
                Me.NumUp03.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num03"), myCI)
                Me.NumUp04.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num04"), myCI)
                Me.NumUp05.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num05"), myCI)
                Me.NumUp06.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num06"), myCI)
                Me.NumUp07.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num07"), myCI)
                Me.NumUp08.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num08"), myCI)
                Me.NumUp09.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num09"), myCI)
                Me.NumUp10.Value = Decimal.Parse(ds.Tables("fasterners").Rows(0).Item("num10"), myCI)
                ' The ValueChanged handler is called once by hand after all ten values are set, so
                ' it sees the complete set.
                Me.NumUp01_ValueChanged(NumUp01, New System.EventArgs)

                '==============================================================================
                ' Tab 4 Stahlbeton
                '==============================================================================

                Me.PicBox_System.Refresh()
                Me.PicBox_SystemQuerschnitt.Refresh()
                Me.PicBox_Verbinderanordnung.Refresh()
                Me.PicBox_Schubdeckung.Refresh()
                Me.PictureBox_BS_ideellerRestquerschnitt.Refresh()
                Me.PictureBox_Verbinder_Queschnitt.Refresh()

                Try

                    ' The loop is inclusive, so the table needs Rechenpunkte + 1 rows. The model
                    ' arrays take one value per point, while the text boxes are overwritten on
                    ' each pass and end with the last row's values. With Rechenpunkte = 100, rows
                    ' 0 to 100 are read and the boxes show row 100; fewer rows throw, and the
                    ' curve setup below is skipped.
                    For i As Integer = 0 To Rechenpunkte
                        Me.HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i) = Single.Parse(ds.Tables("reinforcement").Rows(i).Item("zso"), myCI)
                        Lbl_Stb_Zs1.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("zsu"), myCI)).ToString("0.0")
                        Me.HbvTraeger.BetonPlatte.ErfStuetzBew(i) = Single.Parse(ds.Tables("reinforcement").Rows(i).Item("erfAso"), myCI)
                        ' Areas are divided by 100 and the stagger bounds by 1000, following the
                        ' same stored-to-displayed scaling used for the geometry.
                        Tbx_ErfAs.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("erfAsu"), myCI) / 100).ToString("0.0")
                        Me.HbvTraeger.BetonPlatte.VorhStuetzBew(i) = Single.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhAso"), myCI)
                        Tbx_Stb_vorhLaengsbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhAsu"), myCI) / 100).ToString("0.00")
                        Tbx_Stb_ErfQuerbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("erfAs_quer"), myCI) / 100).ToString("0.00")
                        Tbx_Stb_vorhQuerbewehrung.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhAs_quer"), myCI) / 100).ToString("0.00")
                        Tbx_Stb_DurchmesserLaengsbewehrung.Text = Double.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhStabdurchmesser_laengs"), myCI).ToString("0.0")
                        ' This overwrites the combo text shown after its index was set from the
                        ' comboindex table.
                        Cbx_Stb_StabdurchmesserQuer.Text = Double.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhStabdurchmesser_quer"), myCI).ToString("0.0")
                        Tbx_Stb_StababstandLaengs.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhStababstand_laengs"), myCI) / 10).ToString("0.0")
                        Tbx_Stb_StababstandQuer.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("vorhStababstand_quer"), myCI) / 10).ToString("0.0")
                        Tbx_Stuetzbewehrung_As1.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("Abschnitt1As"), myCI) / 100).ToString("0.00")
                        Tbx_Stuetzbewehrung_As1von.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("As1von"), myCI) / 1000).ToString("0.00")
                        Tbx_Stuetzbewehrung_As1bis.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("As1bis"), myCI) / 1000).ToString("0.00")
                        Me.CheckBox_StuetzbewehrungGestaffelt.Checked = CBool(ds.Tables("reinforcement").Rows(i).Item("Bewgestaffelt"))
                        Tbx_Stuetzbewehrung_As2.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("Abschnitt2As"), myCI) / 100).ToString("0.00")
                        Tbx_Stuetzbewehrung_As2von.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("As2von"), myCI) / 1000).ToString("0.00")
                        Tbx_Stuetzbewehrung_As2bis.Text = (Double.Parse(ds.Tables("reinforcement").Rows(i).Item("As2bis"), myCI) / 1000).ToString("0.00")
                    Next

                    ' Read from row 0 only and shown without decimals.
                    Tbx_zs1.Text = (Double.Parse(ds.Tables("reinforcement").Rows(0).Item("tbx_zso"), myCI)).ToString("0")
                    ' The range, unit factor and curve array must be in place before
                    ' CalcTurningPoints runs, and the repaint comes last so it draws the computed
                    ' result.
                    Me.CurveErfAs.CurveRange = Me.HbvTraeger.Stuetzweite
                    Me.CurveErfAs.UnitFactor = 100
                    Me.CurveErfAs.Curve = Me.HbvTraeger.BetonPlatte.ErfStuetzBew
                    Me.CurveErfAs.CalcTurningPoints()
                    Me.CurveErfAs.PicBoxCurve.Refresh()
                Catch

                End Try
                '==============================================================================
                'Tab 4 Brandschutz
                '==============================================================================
                Try
                    ' Fire and acoustic data share one Try, so a failure in the fire part also
                    ' skips the acoustic settings.
                    Me.Cbx_BS_Dauer.SelectedIndex = CInt(ds.Tables("fire").Rows(0).Item("Brandschutzdauer"))

                    ' Feuerwiderstand is derived from the selected index, not read from the file: 0
                    ' gives 30, 1 gives 60, and anything else gives 90.
                    Select Case Me.Cbx_BS_Dauer.SelectedIndex
                        Case 0
                            Me.HbvTraeger.Feuerwiderstand = 30

                        Case 1
                            Me.HbvTraeger.Feuerwiderstand = 60

                        Case Else
                            Me.HbvTraeger.Feuerwiderstand = 90
                    End Select
                    '==============================================================================
                    ' Tab 5 Schallschutz
                    '==============================================================================
                    Me.ImageCmbAufbauten.SelectedIndex = CInt(ds.Tables("acoustic").Rows(0).Item("Deckenaufbau"))
                    Me.ImageCmbDeckentypen.SelectedIndex = CInt(ds.Tables("acoustic").Rows(0).Item("Deckentyp"))
                    Me.Tbx_Schall_Ln_w.Text = ds.Tables("acoustic").Rows(0).Item("vorhSchall").ToString
                Catch
                End Try

            End If

            ' These steps also run when the dialog was cancelled, so validation and the handler
            ' calls happen even without a new file.
            TabControl.SelectedIndex = 0

            FlagInitialized = True
            ' The file dialog can change the process's current directory, so it is set back to the
            ' program folder.
            Environment.CurrentDirectory = ExeDir
            ' The validation and handlers below are called directly, with fresh event arguments,
            ' only after FlagInitialized is True again.
            Validate_SystemTab(Tbx_System_Balkenbreite, New System.ComponentModel.CancelEventArgs)
            Me.Btn_Stuetzbewehrung_uebernehmen_Click(Btn_Stuetzbewehrung_As_uebernehmen, New System.EventArgs)
            ' The zone count was selected while the handler was idle; the model takes it here.
            Cbx_Verbinderanordnung_OptiBereiche_SelectedIndexChanged(Cbx_Verbinderanordnung_OptiBereiche, New System.EventArgs)
            ' Cleared after every open, including a cancelled one.
            Me.Flag_IterationDone = False
            Me.CurveErfAs.Refresh()
        Else
            ' Reached only when a tab other than the first is selected; nothing is loaded.
            MsgBox(Sprache.EM_SystemTab, MsgBoxStyle.Information)
        End If

    End Sub

#End Region


#End Region

End Class
