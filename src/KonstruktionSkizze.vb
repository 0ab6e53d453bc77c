''' <summary>
''' The construction sketch: one A3 landscape sheet on the form's PlanPlot with the connector
''' layout (plot_VB_Anordnung) under the title block of ResultPlotHBV5 (project, position,
''' version and design code, logos); then preview and print.
''' </summary>
Public Class KonstruktionSkizze

    Private _form As MainForm

    Public Sub New(ByVal Form As MainForm)
        _form = Form
    End Sub

    Public Sub PrintToPaper()
        With _form
            Dim Plot As New ResultPlotHBV5(.PlanPlot, .Firmenlogo, .SFSlogo, True, .RichTextBox_Seitenkopf, .Projekt, .Pos,
                                           Enums.ExportOptionen.print, "", .Sprache.String_von, MainForm.Version & .Normstring)
            If .plot_VB_Anordnung IsNot Nothing Then
                Plot.Add(New PrintingImage(.plot_VB_Anordnung) With {.Hint = _form.Sprache.String_Konstruktionsskizze})
            End If
            Plot.Print()
        End With
    End Sub

End Class
