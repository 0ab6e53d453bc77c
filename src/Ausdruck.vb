''' <summary>
''' The printed report of the Ausgabe tab: a ResultPlotHBV5 on the form's PrintSystem with the
''' result pictures that exist and the chosen print lists and checks, then preview and print.
''' The design code (Normstring) follows the program version at the top of the first page.
''' </summary>
Public Class Ausdruck

    Private _form As MainForm

    Public Sub New(ByVal Form As MainForm)
        _form = Form
    End Sub

    Public Sub PrintToPaper()
        With _form
            ' No Sprachdaten text for "Page": the page info reads "1 von 3" in each language.
            Dim Plot As New ResultPlotHBV5(.PrintSystem, .Firmenlogo, .SFSlogo, True, .RichTextBox_Seitenkopf, .Projekt, .Pos,
                                           Enums.ExportOptionen.print, "", .Sprache.String_von, MainForm.Version & .Normstring)
            Add(Plot, .print_Laengsschnitt, .Sprache.TabPage_System)
            Add(Plot, .print_Querschnitt_ohneVB, .Sprache.TabPage_System)
            Add(Plot, .print_LastGrafik, .Sprache.TabPage_Belastung)
            Add(Plot, .print_VB_Anordnung, .Sprache.TabPage_Verbinderanordnung)
            Add(Plot, .print_Querschnitt_mitVB, .Sprache.TabPage_Verbinderanordnung)
            Add(Plot, .print_VB_Schubdeckung, .Sprache.TabPage_Verbinderanordnung)
            If .CheckBox_Druck_DrucklisteGZT.Checked Then
                For Each Element As IPrintable In .PrintElementeGZT
                    Plot.Add(Element)
                Next
            End If
            If .CheckBox_Druck_DrucklisteGGT.Checked Then
                For Each Element As IPrintable In .PrintElementeGGT
                    Plot.Add(Element)
                Next
            End If
            If .CheckBox_BrandschutzDrucken.Checked Then
                Add(Plot, .print_Querschnitt_BS, .Sprache.TabPage_Brandschutz)
                Add(Plot, .print_Schubdeckung_BS, .Sprache.String_Schubdeckungslinie_BS)
            End If
            If .CheckBox_StbDrucken.Checked Then Add(Plot, .print_StahlbetonGrafik, .Sprache.TabPage_Stahlbeton)
            If .CheckBox_SchwingungDrucken.Checked Then Add(Plot, .print_Schwingung, .Sprache.GroupBoxSchwingungsnachweis)
            If .CheckBox_SchallschutzDrucken.Checked Then Add(Plot, .print_Schallschutz, .Sprache.String_Schallschutzprognose)
            Plot.Print()
        End With
    End Sub

    ''' <summary>Adds the picture with its caption, if it has been drawn.</summary>
    Private Shared Sub Add(ByVal Plot As ResultPlotHBV5, ByVal Picture As Bitmap, ByVal Hint As String)
        If Picture IsNot Nothing Then Plot.Add(New PrintingImage(Picture) With {.Hint = Hint})
    End Sub

End Class
