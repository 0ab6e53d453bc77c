' Stands in for DevExpress XtraPrinting (a commercial library that no registry here serves):
' the preview window of a PrintingSystem, only the members the program calls. It shows the
' pages, prints them through a PrintDocument and saves them as PDF.
Imports System.Drawing.Printing

Namespace DevExpress.XtraPrinting

    Public Class PrintControl
        Private ReadOnly _ps As PrintingSystem

        Friend Sub New(ByVal PS As PrintingSystem)
            _ps = PS
        End Sub

        ''' <summary>Print: the print dialog, then the pages to the chosen printer.</summary>
        Public Sub ExecCommand(ByVal Command As PrintingSystemCommand)
            Using Dlg As New PrintDialog With {.Document = _ps.Document(), .UseEXDialog = True}
                If Dlg.ShowDialog() = DialogResult.OK Then Dlg.Document.Print()
            End Using
        End Sub
    End Class

    Public Class PrintPreviewForm
        Inherits Form
        Public ReadOnly Property PrintControl As PrintControl

        Friend Sub New(ByVal PS As PrintingSystem)
            PrintControl = New PrintControl(PS)
            Text = "Preview"
            Size = New Size(900, 1000)
            ' The pages as pictures (Mono's PrintPreviewControl shows nothing without a printer).
            Dim View As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
            For I As Integer = 0 To PS.PageCount - 1
                Dim Page As Bitmap = PS.RenderPage(I, 100)
                View.Controls.Add(New PictureBox With {.Image = Page, .Size = Page.Size, .Margin = New Padding(10)})
            Next
            Dim Bar As New ToolStrip
            Bar.Items.Add("Print", Nothing, Sub() PrintControl.ExecCommand(PrintingSystemCommand.Print))
            Bar.Items.Add("PDF", Nothing,
                Sub()
                    Using Dlg As New SaveFileDialog With {.Filter = "PDF (*.pdf)|*.pdf"}
                        If Dlg.ShowDialog() = DialogResult.OK Then PS.ExportToPdf(Dlg.FileName)
                    End Using
                End Sub)
            Controls.Add(View)
            Controls.Add(Bar)
        End Sub
    End Class

End Namespace
