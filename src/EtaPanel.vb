Imports System.Windows.Forms
Imports System.Drawing
Imports System.Math

Public Class EtaPanel
    Inherits System.Windows.Forms.UserControl
    Dim wert As Integer
    Dim bezeichnung As String

#Region "Properties"
    Property Value() As Double
        Get
            Return wert
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) Then
                Try
                    ' CInt rounds half to even, so 99.5 and 100.5 both give 100. A value outside
                    ' the Integer range throws and is stored as the nearest Integer limit. Setting
                    ' the value does not repaint the bar.
                    wert = CInt(value)
                Catch
                    If value > 0 Then
                        wert = Integer.MaxValue
                    ElseIf value < 0 Then
                        wert = Integer.MinValue
                    Else
                        wert = 0
                    End If
                End Try
            End If
        End Set
    End Property
    Property Caption() As String
        Get
            Return bezeichnung
        End Get
        Set(ByVal value As String)
            bezeichnung = value
        End Set
    End Property
#End Region

#Region "Methods"
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim g As Graphics = e.Graphics
        ' Erzeugt einen Pinsel mit schwarzer Farbe.
        Dim blackBrush As Brush = New SolidBrush(Color.Black)
        Dim h As Integer = PictureBox1.Height
        ' Bar width is the percentage of the box width. 50 at a width of 232 gives 116 pixels.
        Dim w As Integer = CInt(Max(Min(wert, 100), 0) * PictureBox1.Width / 100)
        ' Erstell ein Font 

        Dim drawFont As Font = Me.Font
        ' Textformatierung
        Dim drawFormat As New StringFormat
        Dim Inftext As String = ""
        ' Den Text zusammenstellen
        Inftext = Caption & " " & wert.ToString & " %"

        ' Textausrichtung -> zentriert
        drawFormat.Alignment = StringAlignment.Center
        Dim Balkenfarbe As SolidBrush

        ' Exactly 100 stays green; only values above it turn red.
        If wert > 100 Then
            Balkenfarbe = New SolidBrush(Color.Red)
        Else
            Balkenfarbe = New SolidBrush(Color.Green)

        End If
        g.FillRectangle(Balkenfarbe, 0, 0, w, h)
        g.DrawString(Inftext, drawFont, blackBrush, CInt(PictureBox1.Width / 2), 3, drawFormat)
        Balkenfarbe.Dispose()
        drawFormat.Dispose()
        blackBrush.Dispose()

    End Sub
#End Region

End Class
