''' <summary>
''' Start-up steps that MainForm_Load calls: initial control states and the transfer of the
''' designer defaults into HbvTraeger.
''' </summary>
Partial Public Class MainForm

    Private Sub TextBoxInit()
        ' The support positions are parsed as numbers, so the empty designer boxes start at "0".
        Tbx_System_Innenlager1.Text = "0"
        Tbx_System_Innenlager2.Text = "0"
    End Sub

    Private Sub NumericUpDownsInit()
        Dim NumUps() As NumericUpDown = {NumUp01, NumUp02, NumUp03, NumUp04, NumUp05, NumUp06, NumUp07, NumUp08, NumUp09, NumUp10}
        For i As Integer = 0 To 9
            NumUps(i).Minimum = Schubfuge._minAbstand
            NumUps(i).Value = CDec(HbvTraeger.Schubfuge.VB_Anordnung(i))
        Next
        ' Index 4 = 10 zones, as HbvTraeger.OptBereiche starts.
        Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 4
    End Sub

    Private Sub SchubfugeInit()
        With HbvTraeger.Schubfuge
            ' The connector column is laid out for the beam width in the system tab (cm -> mm).
            .VerbinderSpalte = New VerbinderSpalte(ParseDbl(Tbx_System_Balkenbreite.Text) * 10, RadioButton_Verbinder_Brandschutzverteilung.Checked, Schubfuge._minAbstand, .Verbindertyp)
            .Symmetrisch = False
            .VerbinderBrandschutzOptimiert = RadioButton_Verbinder_Brandschutzverteilung.Checked
            .AuflagerLinksAnders = CheckBox_Verbinder_AuflagerLinks90.Checked
            .AuflagerRechtsAnders = CheckBox_Verbinder_AuflagerRechts90.Checked

            Cbx_Verbinder_Reihenanzahl.Items.Clear()
            For i As Integer = 1 To .VerbinderSpalte.MoeglicheReihen
                Cbx_Verbinder_Reihenanzahl.Items.Add(i)
            Next
            Cbx_Verbinder_Reihenanzahl.SelectedIndex = System.Math.Min(System.Math.Max(.VerbinderSpalte.Verbinderreihen, 1), Cbx_Verbinder_Reihenanzahl.Items.Count) - 1
        End With
    End Sub

    Private Sub InitDataGridViewBelastung()
        Lasttyp.Items.Clear()
        Lasttyp.Items.AddRange(Sprache.String_Gleichlast, Sprache.String_Einzellast, Sprache.String_Blocklast)

        Kled.Items.Clear()
        If Norm = Enums.Bemessungsnormen.SIA_265 Then
            Kled.Items.AddRange(Sprache.String_StaendigeLast, Sprache.String_VeraenderlicheLast)
        Else
            Kled.Items.AddRange(Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz)
        End If

        ' Before the load tab has chosen a table, the table of the norm (as TabPage_Belastung_Enter
        ' selects it) gives the categories.
        Dim Tabelle As Integer = Cbx_Belastung_Normauswahl.SelectedIndex
        If Tabelle < 0 Then
            Select Case Norm
                Case Enums.Bemessungsnormen.DIN1052_2004 : Tabelle = 0
                Case Enums.Bemessungsnormen.SIA_265 : Tabelle = 1
                Case Enums.Bemessungsnormen.EC5 : Tabelle = 3
                Case Else : Tabelle = 2
            End Select
        End If
        Kategorie.Items.Clear()
        For Each r As DataRow In Lastbeiwerte.Tables(Tabelle).Rows
            Kategorie.Items.Add(r(0).ToString & " - " & r(Sprache.Sprache).ToString)
        Next

        ' Rows on screen hold texts of the previous language; they are rebuilt in the new one.
        If FlagInitialized AndAlso TabControl.SelectedTab Is TabPage_Belastung Then TabPage_Belastung_Enter(Me, EventArgs.Empty)
    End Sub

    Private Sub TabPageSystemInit()
        Select Case Norm
            Case Enums.Bemessungsnormen.DIN1052_2004 : Lbl_System_Bemessungsnorm.Text = "DIN 1052:2008"
            Case Enums.Bemessungsnormen.SIA_265 : Lbl_System_Bemessungsnorm.Text = "SIA 265:2012"
            Case Enums.Bemessungsnormen.NTC_2008 : Lbl_System_Bemessungsnorm.Text = "NTC 2008"
            Case Else : Lbl_System_Bemessungsnorm.Text = "Eurocode 5"
        End Select

        ' The model takes the values shown in the system tab, as when the tab is left.
        TabPage_System_Leave(Me, EventArgs.Empty)
        PicBox_System.Refresh()
        PicBox_SystemQuerschnitt.Refresh()
    End Sub

    Private Sub SeitenkopfInit()
        ' The page header saved with Btn_Ausdruck_SeitenkopfSpeichern is proposed under this name.
        If IO.File.Exists(UserData_Dir & "\companyheader.rtf") Then
            Try
                RichTextBox_Seitenkopf.LoadFile(UserData_Dir & "\companyheader.rtf")
            Catch ex As Exception
                MsgBox(Sprache.EM_ErrorWhileLoadingCompanyDatas, MsgBoxStyle.Exclamation)
            End Try
        End If
        PictureBox_Firmenlogo.Image = Firmenlogo
    End Sub

    Private Sub InitSchallschutzCombos()
        ' The item index is the image index (see the SelectedIndexChanged handlers).
        ImageCmbDeckentypen.ImageList = ImageList_Deckentypen
        ImageCmbAufbauten.ImageList = ImageList_Aufbau
        For Each cmb As ImageComboBox In {ImageCmbDeckentypen, ImageCmbAufbauten}
            cmb.Items.Clear()
            For Each key As String In cmb.ImageList.Images.Keys
                cmb.Items.Add(IO.Path.GetFileNameWithoutExtension(key))
            Next
            cmb.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' Impact sound levels Ln,w [dB]: table "Trittschall", one row per floor type (index of
    ''' ImageCmbDeckentypen), column i = build-up i (index of ImageCmbAufbauten).
    ''' </summary>
    Private Sub TrittschallschutzMatrixLaden()
        Try
            TsdMatrix.ReadXml(UserData_Dir & "\trittschall.xml")
        Catch ex As Exception
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
