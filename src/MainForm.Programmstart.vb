' Builds the main form's startup state when the form loads. It reads config.xml into Configs, then
' derives the design standard, load factors, language, update check, licence state, and timber and
' concrete material tables from it. Several methods read row 0 of table Defaultdaten, so they
' share that row. The call order matters: NormInit sets Norm, which the material loaders and the
' combo selections branch on. SprachInit must run before any step that shows a Sprache text.
Option Explicit On 

Imports Microsoft.Win32
Imports System.IO
Imports System.IO.Stream
Imports System.Data.OleDb
Imports System.IO.StreamWriter
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region " Belastung "
    Public WithEvents ImageList_Deckentypen As System.Windows.Forms.ImageList
#End Region

#Region "Programm Initialisierung"

    ' Programm ist geladen.
    ' Einlesen definierter Materialdaten arrays
    ' ---------------------------------------------------------------------
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Every later step reads the DataSet filled here, mostly row 0 of Defaultdaten, by
            ' column name or by index.
            Configs.ReadXml(UserData_Dir & "\config.xml")

        Catch ex As Exception

            ' Sprache is loaded only after config.xml, so the message names the failed read.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            ' Closing the form would save the settings that were not read, so the program ends here.
            End
        End Try

        ' These reads need table Defaultdaten with at least one row. The catch above reports
        ' a failed read and ends the program.
        Flag_ZeigeVerbinderOptiDlg = CBool(Configs.Tables("Defaultdaten").Rows(0)("VerbinderOptiHinweis"))
        Flag_ZeigeBrandschutzHinweisDlg = CBool(Configs.Tables("Defaultdaten").Rows(0)("BrandschutzHinweis"))

        ' Norm einlesen
        NormInit()

        ' Runs before SprachInit, so its error message cannot come from Sprache and uses
        ' EM_ErrorWhileLoadingLastdatas instead.
        LastbeiwerteLaden()

        ' Sprache laden
        SprachInit()

        ' Update activate
        AutoUpdate()

        ' Placed after SprachInit because the password dialog and its messages take their texts
        ' from Sprache.
        PasswordInit()


        ' Both loaders branch on Norm from NormInit, and the timber list also inserts a Sprache
        ' text, so both must run after NormInit and SprachInit.
        HolzwerkstoffeLaden()
        BetonwerkstoffeLaden()
        TextBoxInit()
        NumericUpDownsInit()

        SchubfugeInit()


        ' Einstellungen Combolisten
        Select Case Norm
            ' With EC5, index 1 picks the second list entry, which is "Eurocode 5 DE" in the order
            ' HolzwerkstoffeLaden adds entries. Each list needs at least two items for this index
            ' to exist.
            Case Enums.Bemessungsnormen.EC5
                Cbx_System_Materialnorm.SelectedIndex = 1
                Cbx_System_Beton_Materialnorm.SelectedIndex = 1
                Cbx_System_Festigkeitsklasse.SelectedIndex = 0

                Cbx_Verbinder_Verbindertyp.SelectedIndex = 0

            ' Every other standard picks the first entry, for example "DIN 1052:2008" when Norm is
            ' DIN1052_2004.
            Case Else

                Cbx_System_Materialnorm.SelectedIndex = 0
                Cbx_System_Beton_Materialnorm.SelectedIndex = 0
                Cbx_System_Festigkeitsklasse.SelectedIndex = 0
                Cbx_Verbinder_Verbindertyp.SelectedIndex = 0

        End Select

        ' Datagridview init
        DataGridView_Belastung.AllowUserToResizeColumns = True
        DataGridView_Belastung.AllowUserToResizeRows = False
        InitDataGridViewBelastung()

        ' zahl format einstellen
        'Nummernformat einstellen
        nf.NumberFormat.NumberDecimalSeparator = "."

        ' The combo selections above change while this flag is still False. The init calls below
        ' run with it set to True.
        FlagInitialized = True

        TabPageSystemInit()
        SeitenkopfInit()

        InitSchallschutzCombos()
        TrittschallschutzMatrixLaden()


        Me.BringToFront()


    End Sub

    Private Sub SprachInit()

        ' The same language code from the Sprache column builds the Sprachdaten texts from
        ' UserData_Dir and is then passed to SpracheAendern.
        Sprache = New Sprachdaten(CType(Configs.Tables("Defaultdaten").Rows(0)("Sprache"), String), UserData_Dir)
        SpracheAendern(CType(Configs.Tables("Defaultdaten").Rows(0)("Sprache"), String))

    End Sub

    Private Sub PasswordInit()

        Dim pass_dlg As Dlg_Password

        'password configuration  

        Dim pURL As String = "http://www.vendor.example/vbsoftware"


        ' If column 5 cannot be read or cast, for example when it is DBNull, the catch keeps the
        ' default URL given above.
        Try

            If CType(Configs.Tables("Defaultdaten").Rows(0)(5), String) = "BaSys" Then
                pURL = "http://www.software.example"
            Else
                pURL = "http://www.vendor.example/vbsoftware"
            End If

        Catch
        End Try

        pass_dlg = New Dlg_Password(Sprache.String_PasswordDlg_1, Sprache.String_PasswordDlg_2, pURL)

        pass_dlg.StartPosition = FormStartPosition.CenterScreen


        ' Column 4 holds the stored licence value. If it already matches, no dialog is shown and
        ' both the print and DXF export buttons are enabled.
        If CType(Configs.Tables("Defaultdaten").Rows(0)(4), String) <> "LICENCE_PASSWORD_PLACEHOLDER" Then
            ' If the dialog is cancelled, neither button is changed here.
            If (pass_dlg.ShowDialog = Windows.Forms.DialogResult.OK) Then

                If (pass_dlg.pass = "LICENCE_PASSWORD_PLACEHOLDER") Then

                    ' The accepted password is stored in column 4 and written back to config.xml,
                    ' so the next start takes the branch that shows no dialog.
                    Configs.Tables("Defaultdaten").Rows(0)(4) = "LICENCE_PASSWORD_PLACEHOLDER"

                    Try
                        ' If the write fails, a message is shown, but printing is still enabled
                        ' for this session. Only the print button is changed in this branch.
                        Configs.WriteXml(UserData_Dir & "\config.xml")

                    Catch

                        MsgBox(Sprache.EM_Config, MsgBoxStyle.Exclamation)
                    End Try
                    Btn_Ausdruck_Drucken.Enabled = True
                Else
                    ' After a wrong entry there is no second attempt during this start.
                    MsgBox(Sprache.String_WrongPassword, MsgBoxStyle.Information)

                    Btn_Ausdruck_Drucken.Enabled = False
                End If

            End If

        Else

            Btn_Ausdruck_Drucken.Enabled = True
            Btn_Export_Dxf.Enabled = True

        End If

    End Sub


    Private Sub AutoUpdate()

        Try
            Dim readerSettings As New System.Xml.XmlReaderSettings()
            readerSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            ' DtdProcessing.Prohibit makes the reader throw on a document type declaration. That
            ' error, like any network or parse failure, lands in the empty outer catch, and
            ' startup continues without an update check.
            Using updateReader As System.Xml.XmlReader = System.Xml.XmlReader.Create("http://www.software.example/hbv5_update/CurrentVersion.xml", readerSettings)
                UpDateSet.ReadXml(updateReader)
            End Using


            ' download aktual version
            ' Ist die Versionsnummer aus der Datei hoeher als die lokale,
            ' wird nachgefragt, ob aktualisiert werden soll. Wenn ja,
            ' wird der Link geoeffnet.

            If UpDateSet.Tables(0).Rows(0).Item(0).ToString > Version Then

                ' The first cell of the first row of the first table serves as the remote version.
                ' The user is asked only when it compares greater than Version.
                If MsgBox(Sprache.UpdateQuestion, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Try
                        ' Process.Start with a URL opens it in the default browser. The failure
                        ' message is fixed text and does not come from Sprache.
                        Process.Start("http://www.software.example/hbv5_update/update.htm")

                    Catch er As Exception
                        MsgBox("connection failed...")
                    End Try

                End If

            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub NormInit()


        Dim path As String

        ' This reads Configs.Tables(0) by position, not Defaultdaten by name.
        path = CType(Configs.Tables(0).Rows(0)("logo_path"), String)

        Tbx_Ausdruck_Projekt.Text = CType(Configs.Tables(0).Rows(0)("project"), String)


        ' firma logo laden
        Try
            Firmenlogo = New Bitmap(New MemoryStream(File.ReadAllBytes(path)))
        Catch
            Try

                Firmenlogo = New Bitmap(New MemoryStream(File.ReadAllBytes(ExeDir & "\userdata\logo.bmp")))
            Catch ex As Exception

                Firmenlogo = New Bitmap(10, 10)

            End Try
        End Try


        ' Column 1 names the standard. Any text not listed, including an empty one, falls through
        ' to EC5 with EC2 and EC0.
        Select Case CType(Configs.Tables("Defaultdaten").Rows(0)(1), String)

            Case "DIN 1052:2008"
                Norm = Enums.Bemessungsnormen.DIN1052_2004
                StbNorm = Enums.StbNormen.DIN1045
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.DIN1055_100

            Case "SIA 265:2012"
                Norm = Enums.Bemessungsnormen.SIA_265
                StbNorm = Enums.StbNormen.SIA_261
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.SIA260

            Case "NTC:2008"
                Norm = Enums.Bemessungsnormen.NTC_2008
                StbNorm = Enums.StbNormen.NTC_2008
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.NTC

            Case Else
                Norm = Enums.Bemessungsnormen.EC5
                StbNorm = Enums.StbNormen.EC2
                HbvTraeger.UeberlagerungsNorm = Enums.Ueberlagerungsnorm.EC0

        End Select

        ' This Holzbalken is built again in HolzwerkstoffeLaden with the same Norm.
        HbvTraeger.Bemessungsnorm = Norm
        HbvTraeger.Holzbalken = New Holzbalken(Norm)

        HbvTraeger.Schubfuge.Symmetrisch = False
    End Sub


    '
    ' Holzwerkstoffe aus XML laden
    '**********************************************************************
    Private Sub HolzwerkstoffeLaden()
        ' A fresh DataSet is made on each call, but the combo items are appended and not cleared.
        Holzwerkstoffe = New DataSet


        Try
            Holzwerkstoffe.ReadXml(UserData_Dir & "\holzwerkstoffe.xml")

            Select Case Norm

                Case Enums.Bemessungsnormen.DIN1052_2004
                    ' If a named table is missing, Tables returns Nothing and reading TableName
                    ' throws. The catch then shows the message, and any items already added stay
                    ' in the list.
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("DIN 1052:2008").TableName)
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("Kerto EN 1991").TableName)

                Case Enums.Bemessungsnormen.SIA_265
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("SIA 265:2012").TableName)
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("Kerto SIA 265:2012").TableName)

                Case Enums.Bemessungsnormen.NTC_2008
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("NTC2008").TableName)
                    ' This entry is a Sprache text, not a table in the DataSet, so it has no
                    ' matching material table.
                    Cbx_System_Materialnorm.Items.Add(Sprache.String_Benutzerwerkstoffe)
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("Kerto EN 1991").TableName)

                Case Else
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("Eurocode 5").TableName)
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("Eurocode 5 DE").TableName)
                    Cbx_System_Materialnorm.Items.Add(Sprache.String_Benutzerwerkstoffe)
                    Cbx_System_Materialnorm.Items.Add(Holzwerkstoffe.Tables("Kerto EN 1991").TableName)


            End Select

        Catch

            MsgBox(Sprache.EM_ErrorWhileReadingMaterialDatas, MsgBoxStyle.Information)

        End Try

        ' holzbalken anpassen
        HbvTraeger.Holzbalken = New Holzbalken(Norm)

    End Sub

    '
    ' Beton Daten aus XML laden
    '**********************************************************************
    Private Sub BetonwerkstoffeLaden()

        Betonwerkstoffe = New DataSet
        ' XMLdataname chooses which table fills the strength-class list. Under EC5 this is
        ' "Eurocode2", although all tables are listed as standards.
        Dim XMLdataname As String = "DIN 1045-1:2008"
        Try
            Betonwerkstoffe.ReadXml(UserData_Dir & "\betonwerkstoffe.xml")

            'Combobox fuellen
            Select Case Norm

                Case Enums.Bemessungsnormen.DIN1052_2004
                    Cbx_System_Beton_Materialnorm.Items.Add(Betonwerkstoffe.Tables("DIN 1045-1:2008").TableName)
                    XMLdataname = "DIN 1045-1:2008"
                Case Enums.Bemessungsnormen.SIA_265

                    Cbx_System_Beton_Materialnorm.Items.Add(Betonwerkstoffe.Tables("SIA262:2003").TableName)
                    XMLdataname = "SIA262:2003"
                Case Enums.Bemessungsnormen.NTC_2008

                    Cbx_System_Beton_Materialnorm.Items.Add(Betonwerkstoffe.Tables("NTC2008").TableName)
                    XMLdataname = "NTC2008"

                Case Else

                    ' Under EC5 every table in the file becomes a standard entry, in the DataSet's
                    ' table order.
                    For Each t As DataTable In Betonwerkstoffe.Tables
                        Cbx_System_Beton_Materialnorm.Items.Add(t.TableName)
                    Next
                    XMLdataname = "Eurocode2"


            End Select


        Catch

            MsgBox(Sprache.EM_ErrorWhileLoadingBetondatas, MsgBoxStyle.Information)

        End Try

        ' Omega-Tabellen aus XML laden
        Try
            ' A failed read is only reported, and startup continues.
            OmegaTabellen.ReadXml(UserData_Dir & "\omegatafeln.xml")

        Catch

            MsgBox(Sprache.EM_ErrorWhileLoadingOmegaTables, MsgBoxStyle.Information)

        End Try


        ' The list is filled from the first column of the table named by XMLdataname. If that
        ' table is missing, the list stays empty and nothing is selected.
        Cbx_System_FestigkeitsklasseBeton.Items.Clear()

        ' Betondaten in Objekte laden
        If Betonwerkstoffe.Tables.Contains(XMLdataname) Then
            For Each r As DataRow In Betonwerkstoffe.Tables(XMLdataname).Rows
                ' Combobox fuellen     
                Cbx_System_FestigkeitsklasseBeton.Items.Add(CType(r(0), String))

            Next

            ' Selecting index 0 requires the table to have at least one row.
            Cbx_System_FestigkeitsklasseBeton.SelectedIndex = 0
        End If


    End Sub


    '
    ' Lastbeiwerte aus XML laden
    '**********************************************************************
    Private Sub LastbeiwerteLaden()

        Lastbeiwerte = New DataSet
        Try
            ' Each table in the file becomes one entry in the load-standard combo, under its table
            ' name.
            Lastbeiwerte.ReadXml(UserData_Dir & "\lastbeiwerte.xml")


            ' fuellen combobox mit bemessunngsnormen

            For Each t As DataTable In Lastbeiwerte.Tables
                ' Combobox fuellen     
                Cbx_Belastung_Normauswahl.Items.Add(t.TableName)
            Next

        Catch

            ' EM_ErrorWhileLoadingLastdatas is used because Sprache is not yet loaded at this
            ' point in MainForm_Load.
            MsgBox(EM_ErrorWhileLoadingLastdatas, MsgBoxStyle.Information)

        End Try


    End Sub

#End Region

End Class ' MainForm
