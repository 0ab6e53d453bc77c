' Writes the form's inputs and computed results to an XML file chosen by the user. The menu
' handler builds a DataSet in one pass and adds one table per topic. Each table gets string
' columns, then rows whose values fill those columns by position, read from the HbvTraeger model
' and from the form's controls. Most model numbers are written with a culture whose decimal
' separator is a dot, while label, text box and combo box texts go out as displayed. The finished
' DataSet reaches disk only if the save dialog returns OK.
Imports BradaVan.Hbv.Enums

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets how many intervals the reinforcement export walks; the loop runs from 0 to this value
    ''' inclusive, so 200 gives 201 rows, and each per-point array read there must hold at least
    ''' Rechenpunkte + 1 entries.
    ''' </summary>
    Public Const Rechenpunkte As Int32 = 200 '<-- Anzahl/ muss gerade sein!

    ''' <summary>
    ''' exportiert die Eingabedaten und Ergebnisse zu einer Xml-Datei
    ''' </summary>
    Private Sub MenuItem_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_save.Click

        ' The DataSet name becomes the root element of the written XML, so a reader must look for
        ' this exact name.
        Dim ds As New DataSet("Hbv5Data")

        ' Numbers formatted with this culture always use a dot as decimal separator, whatever the
        ' user's regional settings, so a file saved on a German system can be parsed anywhere;
        ' values formatted without it follow the current culture instead.
        Dim ciInvariant As New System.Globalization.CultureInfo("")
        ciInvariant.NumberFormat.NumberDecimalSeparator = "."


        ' Table names become the XML element names of their rows, so they must match exactly,
        ' including spelling, whatever code reads the file back.
        ds.Tables.Add("metadata")
        ds.Tables.Add("printdata")
        ds.Tables.Add("geometry")
        ds.Tables.Add("material")
        ds.Tables.Add("comboindex")
        ds.Tables.Add("usermaterial")
        ds.Tables.Add("loadingcase")
        ds.Tables.Add("fasterners")
        ds.Tables.Add("reinforcement")
        ds.Tables.Add("internalforces")
        ds.Tables.Add("combinations")
        ds.Tables.Add("fire")
        ds.Tables.Add("acoustic")

#Region " Table Metadata - Version "

        ' Columns.Add with only a name creates String columns, so every value added below,
        ' including integers and booleans, is stored as its string form.
        ds.Tables("metadata").Columns.Add("version")
        ds.Tables("metadata").Columns.Add("date")
        ds.Tables("metadata").Columns.Add("uiculture")
        ds.Tables("metadata").Columns.Add("osplattform")
        ds.Tables("metadata").Columns.Add("timberconstructioncode")
        ds.Tables("metadata").Columns.Add("concreteconstructioncode")

        With ds.Tables("metadata").Rows
            ' Exactly one metadata row is written; the date uses the current culture's short
            ' format rather than the invariant culture.
            .Add({Version, Date.Today.ToString, My.Computer.Info.InstalledUICulture.ToString, My.Computer.Info.OSFullName, Norm.ToString, StbNorm.ToString})
        End With

#End Region 'Table Metadata

#Region " Table Printdata "

        ds.Tables("printdata").Columns.Add("project")
        ds.Tables("printdata").Columns.Add("position")
        ds.Tables("printdata").Columns.Add("company")
        ds.Tables("printdata").Columns.Add("companylogo")

        With ds.Tables("printdata").Rows
            ' The page header text and the logo value are stored as plain text in a single row.
            .Add({Tbx_Ausdruck_Projekt.Text, Tbx_Ausdruck_Position.Text, RichTextBox_Seitenkopf.Text, SFSlogo.ToString})
        End With

#End Region 'Table Printdata

#Region " Table Geometrie "

        ds.Tables("geometry").Columns.Add("stuetzweite")
        ds.Tables("geometry").Columns.Add("schalungsdicke")
        ds.Tables("geometry").Columns.Add("achsabstand")
        ds.Tables("geometry").Columns.Add("schalungswichte")

        ds.Tables("geometry").Columns.Add("innenlager1_exists")
        ds.Tables("geometry").Columns.Add("innenlager1_position")
        ds.Tables("geometry").Columns.Add("innenlager2_exists")
        ds.Tables("geometry").Columns.Add("innenlager2_position")
        ds.Tables("geometry").Columns.Add("abgespriesst")

        ds.Tables("geometry").Columns.Add("isdippelbaum")
        ds.Tables("geometry").Columns.Add("balkenbreite")
        ds.Tables("geometry").Columns.Add("balkenhoehe")
        ds.Tables("geometry").Columns.Add("balkenradius")
        ds.Tables("geometry").Columns.Add("plattendicke")

        ds.Tables("geometry").Columns.Add("duchbiegungsgrenzformel_rare1")
        ds.Tables("geometry").Columns.Add("duchbiegungsgrenzformel_rare2")
        ds.Tables("geometry").Columns.Add("duchbiegungsgrenzformel_perm")
        ds.Tables("geometry").Columns.Add("duchbiegungsgrenzwert_rare1")
        ds.Tables("geometry").Columns.Add("duchbiegungsgrenzwert_rare2")
        ds.Tables("geometry").Columns.Add("duchbiegungsgrenzwert_perm")

        With ds.Tables("geometry").Rows
            ' The twenty values must stay in the same order as the columns above, because Rows.Add
            ' assigns them by position; model numbers and booleans go through the invariant
            ' culture, while the deflection limit labels and combo texts are saved exactly as
            ' shown on screen.
            .Add({Me.HbvTraeger.Stuetzweite.ToString(ciInvariant), _
                Me.HbvTraeger.Schalungsdicke.ToString(ciInvariant), _
                Me.HbvTraeger.BalkenAchsAbstand.ToString(ciInvariant), _
                Me.HbvTraeger.Schalungswichte.ToString(ciInvariant), _
                Me.HbvTraeger.InnenLager1.Lager_Existiert.ToString(ciInvariant), _
                Me.HbvTraeger.InnenLager1.LagerPosition.ToString(ciInvariant), _
                Me.HbvTraeger.InnenLager2.Lager_Existiert.ToString(ciInvariant), _
                Me.HbvTraeger.InnenLager2.LagerPosition.ToString(ciInvariant), _
                Me.HbvTraeger.AbspriessungVorhanden.ToString(ciInvariant), _
                Me.HbvTraeger.Holzbalken.IsDippelbaum.ToString(ciInvariant), _
                Me.HbvTraeger.Holzbalken.Balkenbreite.ToString(ciInvariant), _
                Me.HbvTraeger.Holzbalken.Balkenhoehe.ToString(ciInvariant), _
                Me.HbvTraeger.Holzbalken.RadiusDippelbaum.ToString(ciInvariant), _
                Me.HbvTraeger.BetonPlatte.Plattendicke.ToString(ciInvariant), _
                Lbl_Durchbiegungsbegrenzung_Rare1.Text, _
                Lbl_Durchbiegungsbegrenzung_Rare2.Text, _
                Lbl_Durchbiegungsbegrenzung_Perm.Text, _
                Me.ComboBox_DurchbiegungsbegrenzungRare1.Text, _
                Me.ComboBox_DurchbiegungsbegrenzungRare2.Text, _
                Me.ComboBox_DurchbiegungsbegrenzungPerm.Text})
        End With

#End Region 'Table Geometry

#Region " Table Material "

        ds.Tables("material").Columns.Add("holzmaterialnorm")
        ds.Tables("material").Columns.Add("festigkeitsklasse")
        ds.Tables("material").Columns.Add("nutzungsklasse")
        ds.Tables("material").Columns.Add("betonmaterialnorm")
        ds.Tables("material").Columns.Add("betonfestigkeitsklasse")
        ds.Tables("material").Columns.Add("schwinddehnung")

        With ds.Tables("material").Rows
            ' MaterialNorm and Festigkeitsklasse are passed as they are and turned into strings by
            ' the String columns; the betonmaterialnorm column takes StbNorm, not a property of
            ' the concrete slab.
            .Add({Me.HbvTraeger.Holzbalken.MaterialNorm _
                , Me.HbvTraeger.Holzbalken.Festigkeitsklasse _
                , Me.HbvTraeger.Holzbalken.Nutzungsklasse.ToString _
                , StbNorm.ToString _
                , Me.HbvTraeger.BetonPlatte.Festigkeitsklasse _
                , Tbx_Belastung_Endschwindmass.Text})
        End With

#End Region 'Table Material

#Region " Table Combo index "

        ds.Tables("comboindex").Columns.Add("holzmaterialnorm")
        ds.Tables("comboindex").Columns.Add("festigkeitsklasse")
        ds.Tables("comboindex").Columns.Add("nutzungsklasse")
        ds.Tables("comboindex").Columns.Add("betonmaterialnorm")
        ds.Tables("comboindex").Columns.Add("betonfestigkeitsklasse")
        ds.Tables("comboindex").Columns.Add("c_nom")
        ds.Tables("comboindex").Columns.Add("Stabddurchmesser_laengs")
        ds.Tables("comboindex").Columns.Add("Stabddurchmesser_quer")

        With ds.Tables("comboindex").Rows
            ' Stores the selected positions of the combo boxes rather than their texts, so
            ' restoring them only works while the item lists keep the same order; a box with
            ' nothing selected writes -1.
            .Add({Me.Cbx_System_Materialnorm.SelectedIndex _
                 , Me.Cbx_System_Festigkeitsklasse.SelectedIndex _
                 , Me.Cbx_System_Nkl.SelectedIndex _
                 , Me.Cbx_System_Beton_Materialnorm.SelectedIndex _
                 , Me.Cbx_System_FestigkeitsklasseBeton.SelectedIndex _
                 , Me.Cbx_Stb_Betondeckung.SelectedIndex _
                 , Me.Cbx_Stb_StabdurchmesserLaengs.SelectedIndex _
                 , Me.Cbx_Stb_StabdurchmesserQuer.SelectedIndex _
                   })
        End With

#End Region 'Table Combo index

#Region " Table Loadingcase "

        ' One row per load case; a model with no load cases leaves this table with columns but no
        ' rows.
        ds.Tables("loadingcase").Columns.Add("nr")
        ds.Tables("loadingcase").Columns.Add("typ")
        ds.Tables("loadingcase").Columns.Add("betrag")
        ds.Tables("loadingcase").Columns.Add("position")
        ds.Tables("loadingcase").Columns.Add("laenge")
        ds.Tables("loadingcase").Columns.Add("montagezustand")
        ds.Tables("loadingcase").Columns.Add("kled")
        ds.Tables("loadingcase").Columns.Add("kategorie")
        ds.Tables("loadingcase").Columns.Add("psi0")
        ds.Tables("loadingcase").Columns.Add("psi1")
        ds.Tables("loadingcase").Columns.Add("psi2")
        ds.Tables("loadingcase").Columns.Add("herkunft")

        ' These holders are declared once and overwritten on each pass; every branch below assigns
        ' each of them, so no value from an earlier load case carries into the next row.
        Dim Betrag As String = Nothing
        Dim lastPosition As String = Nothing
        Dim lastLaenge As String = Nothing
        Dim montage As String = Nothing
        Dim kled As String = Nothing
        Dim kategorie As String = Nothing
        Dim psi0 As String = Nothing
        Dim psi1 As String = Nothing
        Dim psi2 As String = Nothing
        Dim lastHerkunft As String = Nothing

        Dim typ As String = Nothing

        For Each lfall As Lastfall In Me.HbvTraeger.Lastfaelle

            ' The load case number is written with the default ToString, so it keeps whatever
            ' format its type produces.
            Dim nr As String = lfall.LastfallNummer.ToString

            ' The type code decides which fields carry a value. Uniform loads (1) get an empty
            ' position and length, point loads (2) get a position only, and every other Lastart (3)
            ' gets both. Empty strings instead of missing values keep the column count of each row
            ' fixed.
            Select Case lfall.Lastart
                Case Lastart.Gleichlast
                    typ = "1"
                    ' Example: a uniform load of 2.5 gives typ "1", Betrag "2.5" and empty
                    ' position and length.
                    Betrag = lfall.Betrag.ToString(ciInvariant)
                    lastPosition = ""
                    lastLaenge = ""
                Case Lastart.Einzellast
                    typ = "2"
                    Betrag = lfall.Betrag.ToString(ciInvariant)
                    lastPosition = lfall.Position.ToString(ciInvariant)
                    lastLaenge = ""
                Case Else
                    typ = "3"
                    Betrag = lfall.Betrag.ToString(ciInvariant)
                    lastPosition = lfall.Position.ToString(ciInvariant)
                    lastLaenge = lfall.Laenge.ToString(ciInvariant)
            End Select

            ' The assembly flag is stored with its plain ToString form, for a boolean "True" or
            ' "False".
            montage = lfall.Montagelastfall.ToString

            ' These codes are in duration order: staendig 1, lang 2, mittel 3, kurz 4, and every
            ' other KLED value 5. Any reader of the file must use the same mapping.
            Select Case lfall.KLED
                Case Enums.KLED.staendig
                    kled = "1"
                Case Enums.KLED.lang
                    kled = "2"
                Case Enums.KLED.mittel
                    kled = "3"
                Case Enums.KLED.kurz
                    kled = "4"
                Case Else
                    kled = "5"
            End Select

            ' The category and the psi factors are written separately; the psi values use the
            ' invariant culture, so 0.7 is written as "0.7" even under a German locale.
            kategorie = lfall.Lastkategorie.ToString
            psi0 = lfall.psi0.ToString(ciInvariant)
            psi1 = lfall.psi1.ToString(ciInvariant)
            psi2 = lfall.psi2.ToString(ciInvariant)
            ' The origin text is stored unchanged.
            lastHerkunft = lfall.Herkunft

            With ds.Tables("loadingcase").Rows
                ' The twelve values match the twelve columns by position; inserting a column above
                ' means inserting its value at the same place here.
                .Add({nr _
                     , typ _
                     , Betrag _
                     , lastPosition _
                     , lastLaenge _
                     , montage _
                     , kled _
                     , kategorie _
                     , psi0 _
                     , psi1 _
                     , psi2 _
                     , lastHerkunft})
            End With

        Next 'lfall

#End Region 'Table Loadingcase

#Region " Table Faserners"

        ' The table name is spelled "fasterners", and that spelling is the element name in the
        ' file.
        ds.Tables("fasterners").Columns.Add("verbindertyp")
        ds.Tables("fasterners").Columns.Add("moeglichereihen")
        ds.Tables("fasterners").Columns.Add("verbinderreihen")
        ds.Tables("fasterners").Columns.Add("optibereiche")
        ds.Tables("fasterners").Columns.Add("links90")
        ds.Tables("fasterners").Columns.Add("rechts90")
        ds.Tables("fasterners").Columns.Add("querverteilung_bsopti")
        ds.Tables("fasterners").Columns.Add("symetrisch")
        ds.Tables("fasterners").Columns.Add("num01")
        ds.Tables("fasterners").Columns.Add("num02")
        ds.Tables("fasterners").Columns.Add("num03")
        ds.Tables("fasterners").Columns.Add("num04")
        ds.Tables("fasterners").Columns.Add("num05")
        ds.Tables("fasterners").Columns.Add("num06")
        ds.Tables("fasterners").Columns.Add("num07")
        ds.Tables("fasterners").Columns.Add("num08")
        ds.Tables("fasterners").Columns.Add("num09")
        ds.Tables("fasterners").Columns.Add("num10")

        With ds.Tables("fasterners").Rows
            ' The second value is the number of items in the row-count combo box, not its
            ' selection, while the first is the connector type's selected index as text; the NumUp
            ' values use the default Decimal.ToString, so their decimal separator follows the
            ' current culture, unlike the geometry values.
            .Add({Me.Cbx_Verbinder_Verbindertyp.SelectedIndex.ToString _
                    , Me.Cbx_Verbinder_Reihenanzahl.Items.Count _
                    , Me.HbvTraeger.Schubfuge.VerbinderSpalte.Verbinderreihen.ToString _
                    , Me.Cbx_Verbinderanordnung_OptiBereiche.Text _
                    , Me.HbvTraeger.Schubfuge.AuflagerLinksAnders.ToString _
                    , Me.HbvTraeger.Schubfuge.AuflagerRechtsAnders.ToString _
                    , Me.HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert.ToString _
                    , Me.HbvTraeger.Schubfuge.Symmetrisch.ToString _
                    , Me.NumUp01.Value.ToString _
                    , Me.NumUp02.Value.ToString _
                    , Me.NumUp03.Value.ToString _
                    , Me.NumUp04.Value.ToString _
                    , Me.NumUp05.Value.ToString _
                    , Me.NumUp06.Value.ToString _
                    , Me.NumUp07.Value.ToString _
                    , Me.NumUp08.Value.ToString _
                    , Me.NumUp09.Value.ToString _
                    , Me.NumUp10.Value.ToString})
        End With

#End Region 'Table Verbinder

#Region " Table reinforcement "

        ' The columns hold per-point support reinforcement values followed by values that are the
        ' same for the whole beam; every row carries both kinds.
        ds.Tables("reinforcement").Columns.Add("zso")
        ds.Tables("reinforcement").Columns.Add("zsu")
        ds.Tables("reinforcement").Columns.Add("erfAso")
        ds.Tables("reinforcement").Columns.Add("erfAsu")
        ds.Tables("reinforcement").Columns.Add("vorhAso")
        ds.Tables("reinforcement").Columns.Add("vorhAsu")
        ds.Tables("reinforcement").Columns.Add("erfAs_quer")
        ds.Tables("reinforcement").Columns.Add("vorhAs_quer")

        ds.Tables("reinforcement").Columns.Add("vorhStabdurchmesser_laengs")
        ds.Tables("reinforcement").Columns.Add("vorhStabdurchmesser_quer")
        ds.Tables("reinforcement").Columns.Add("vorhStababstand_laengs")
        ds.Tables("reinforcement").Columns.Add("vorhStababstand_quer")

        ds.Tables("reinforcement").Columns.Add("Abschnitt1As")
        ds.Tables("reinforcement").Columns.Add("As1von")
        ds.Tables("reinforcement").Columns.Add("As1bis")
        ds.Tables("reinforcement").Columns.Add("Bewgestaffelt")
        ds.Tables("reinforcement").Columns.Add("Abschnitt2As")
        ds.Tables("reinforcement").Columns.Add("As2von")
        ds.Tables("reinforcement").Columns.Add("As2bis")

        ds.Tables("reinforcement").Columns.Add("tbx_zso")

        ' Writes Rechenpunkte + 1 rows, one per calculation point from index 0 to the last
        ' inclusive.
        For i As Integer = 0 To Rechenpunkte
            With ds.Tables("reinforcement").Rows

                ' Only the first, third and fifth values depend on i; all others are read from the
                ' form again on each pass and repeat unchanged in every row. Text box contents are
                ' converted with CType using the current culture and then scaled by 100, 1000 or
                ' 10; for example "0,35" under a German locale becomes 0.35, and times 1000 is
                ' written as "350". A box that does not hold a number makes CType throw here,
                ' before the save dialog appears.
                .Add({Me.HbvTraeger.BetonPlatte.VorhZsStuetzbewehrung(i).ToString(ciInvariant) _
                    , Lbl_Stb_Zs1.Text _
                    , Me.HbvTraeger.BetonPlatte.ErfStuetzBew(i).ToString(ciInvariant) _
                    , (CType(Tbx_ErfAs.Text, Double) * 100).ToString(ciInvariant) _
                    , Me.HbvTraeger.BetonPlatte.VorhStuetzBew(i).ToString(ciInvariant) _
                    , (CType(Tbx_Stb_vorhLaengsbewehrung.Text, Double) * 100).ToString(ciInvariant) _
                    , (CType(Tbx_Stb_ErfQuerbewehrung.Text, Double) * 100).ToString(ciInvariant) _
                    , (CType(Tbx_Stb_vorhQuerbewehrung.Text, Double) * 100).ToString(ciInvariant) _
                    , CType(Tbx_Stb_DurchmesserLaengsbewehrung.Text, Double).ToString(ciInvariant) _
                    , CType(Cbx_Stb_StabdurchmesserQuer.Text, Double).ToString(ciInvariant) _
                    , (CType(Tbx_Stb_StababstandLaengs.Text, Double) * 10).ToString(ciInvariant) _
                    , (CType(Tbx_Stb_StababstandQuer.Text, Double) * 10).ToString(ciInvariant) _
                    , (CType(Tbx_Stuetzbewehrung_As1.Text, Double) * 100).ToString(ciInvariant) _
                    , (CType(Tbx_Stuetzbewehrung_As1von.Text, Double) * 1000).ToString(ciInvariant) _
                    , (CType(Tbx_Stuetzbewehrung_As1bis.Text, Double) * 1000).ToString(ciInvariant) _
                    , Me.CheckBox_StuetzbewehrungGestaffelt.Checked.ToString _
                    , (CType(Tbx_Stuetzbewehrung_As2.Text, Double) * 100).ToString(ciInvariant) _
                    , (CType(Tbx_Stuetzbewehrung_As2von.Text, Double) * 1000).ToString(ciInvariant) _
                    , (CType(Tbx_Stuetzbewehrung_As2bis.Text, Double) * 1000).ToString(ciInvariant) _
                    , Me.Tbx_zs1.Text})
            End With
        Next i

#End Region 'Table Reinforcement

#Region " Table Fire "

        ' Only the selected index of the fire resistance duration is kept, -1 if nothing is
        ' selected.
        ds.Tables("fire").Columns.Add("Brandschutzdauer")

        With ds.Tables("fire").Rows

            .Add({Cbx_BS_Dauer.SelectedIndex})
        End With

#End Region 'Table Fire

#Region " Table Acoustic "

        ' Six columns are defined, but the row below supplies only five values, so the result
        ' column is never filled.
        ds.Tables("acoustic").Columns.Add("Deckenaufbau")
        ds.Tables("acoustic").Columns.Add("Deckentyp")
        ds.Tables("acoustic").Columns.Add("Schallschutznorm")
        ds.Tables("acoustic").Columns.Add("erfSchall")
        ds.Tables("acoustic").Columns.Add("vorhSchall")
        ds.Tables("acoustic").Columns.Add("NachweisErg")

        With ds.Tables("acoustic").Rows
            ' Values fill columns by position, so Ln,w goes to vorhSchall, where Open reads it;
            ' the other columns stay null, and WriteXml leaves null columns out of the row element.
            .Add({ImageCmbAufbauten.SelectedIndex _
                  , Me.ImageCmbDeckentypen.SelectedIndex _
                  , Nothing, Nothing, Tbx_Schall_Ln_w.Text})
        End With

#End Region 'Table Acoustic


        ' If the dialog is cancelled, nothing is written and the assembled DataSet is discarded
        ' when the handler returns.
        If SaveFileDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' WriteXml writes the data without a schema, creating the file or replacing an
                ' existing one with the same name.
                ds.WriteXml(SaveFileDlg.FileName)
            Catch
                ' Any exception while writing, such as a locked file or a missing write
                ' permission, ends in this localized warning; the form keeps its state and the
                ' user can try again.
                MsgBox(Sprache.EM_SavingError, MsgBoxStyle.Exclamation)
            End Try

        End If

    End Sub

End Class
