' Builds a DevExpress printing document from a list of IPrintable elements and then prints it with
' a preview or exports it to a PDF file. ResultPlotHBV5 collects the elements through Add, and
' Print draws the page areas: the corporate logo and optional page numbers in the header margin,
' the company logo and rich-text company header in the footer margin, and the version, project and
' position in the detail band. It then calls each element in the order added, passing the Y where
' the previous one ended. PrintingImage is one such element: it draws a hint text above an image
' and reports where it ended in millimetres.
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports System.drawing


Public Class ResultPlotHBV5
    Private _firmenlogo As Bitmap = Nothing
    Private _corporatelogo As Bitmap = Nothing
    Private _showpagenumbers As Boolean = True
    Private _userheader As New System.Windows.Forms.RichTextBox
    Private _results As New ArrayList
    Private _project As String  ' Projekt
    Private _position As String ' Position
    Private _PageGraphicsUnit As GraphicsUnit
    Private _fnt As New Font("Arial Narrow", 10)
    Private _ps As New PrintingSystem
    Private _ExOpt As Enums.ExportOptionen
    Private _StringSeite As String
    Private _StringVon As String
    Private _version As String


    ' *********************************************************
    ' Methode: New: Konstruktor der Klasse 
    ' Erstellt am: 10.05.05 Erstell. St.: 7.63
    ' *********************************************************
    Sub New(ByRef PrintSystem As PrintingSystem, ByVal CompanyLogo As Image, ByVal CorporateLogo As Image, ByVal ShowPageNumbers As Boolean, ByVal CompanyHeadInfo As RichTextBox, ByVal ProjectInfo As String, ByVal PositionInfo As String, ByVal ExOpt As Enums.ExportOptionen, ByVal String_Page As String, ByVal String_von As String, ByVal Programmversion As String)
        ' Both logos are copied into new Bitmaps, and Print draws from these copies.
        _corporatelogo = New Bitmap(CorporateLogo)
        _firmenlogo = New Bitmap(CompanyLogo)
        _showpagenumbers = ShowPageNumbers
        _userheader = CompanyHeadInfo
        _project = ProjectInfo
        _position = PositionInfo
        ' Defaults the stored unit to millimetres; the PageUnit property can replace it later.
        _PageGraphicsUnit = GraphicsUnit.Millimeter
        _ps = PrintSystem
        _ExOpt = ExOpt
        _StringSeite = String_Page
        _StringVon = String_von
        _version = Programmversion
    End Sub

    Public Property PageUnit() As GraphicsUnit
        Get
            Return _PageGraphicsUnit
        End Get
        Set(ByVal Value As GraphicsUnit)
            _PageGraphicsUnit = Value

        End Set
    End Property
    ''' <summary>
    ''' Returns the live list, so changes made through it affect what Print outputs.
    ''' </summary>
    Public ReadOnly Property Items() As ArrayList
        Get
            Return _results
        End Get
    End Property

    ''' <summary>
    ''' Order of adding is order of printing, because each element starts at the Y where the
    ''' previous one stopped.
    ''' </summary>
    Public Sub Add(ByVal PrintElement As IPrintable)
        _results.Add(PrintElement)
    End Sub

    Sub Print()

        ' Every Draw call below goes through this one BrickGraphics, and its current Modifier
        ' decides which page area receives the brick.
        Dim GG As BrickGraphics = _ps.Graph
        Dim BT As New TextBrick
        Dim PresentY As Single


        ' ##################################
        ' # Drucken
        ' ##################################

        _ps.Begin()

        ' Bricks drawn while the modifier is MarginalHeader go into the page header area, so the
        ' logo and page numbers sit there.
        GG.Modifier = BrickModifier.MarginalHeader
        GG.DrawPageImage(_corporatelogo, New RectangleF(0, 0, 30, 8), BorderSide.None, Color.Transparent)


        ' ##################################
        ' # Kopf einrichten / drucken
        ' ##################################

        ' ####################################
        ' #  BLOCKSATZ
        ' ####################################

        Dim PI As New PageInfoBrick
        Dim Form As New StringFormat
        Form.Alignment = StringAlignment.Far
        Form.LineAlignment = StringAlignment.Near
        PI.PageInfo = PageInfo.NumberOfTotal
        PI.Font = New Font("Arial", 9)
        PI.StringFormat = New BrickStringFormat(Form)
        ' With "{0}" as the current page and "{1}" as the total, the strings "Page" and "of" would
        ' give "Page 3 of 7" on the third of seven pages.
        PI.Format = _StringSeite & " {0} " & _StringVon & " {1}"
        ' The brick is one measured text line high and spans the full client width, and the Far
        ' alignment pushes the text to the right edge.
        PI.Rect = New RectangleF(0, 0, GG.ClientPageSize.Width, GG.MeasureString(PageInfo.Number.ToString()).Height)
        PI.Sides = BorderSide.Top
        PI.BackColor = Color.Transparent
        If _showpagenumbers Then
            GG.DrawBrick(PI)
        End If

        ' ####################################
        ' #  BLOCKSATZ
        ' ####################################

        _userheader.SelectAll()
        ' The SelectAll above makes SelectedText, SelectionAlignment and SelectionFont describe
        ' the whole header; Select(0, 0) clears the selection again once drawing is done.
        GG.Modifier = BrickModifier.MarginalFooter
        GG.Font = _fnt
        GG.DrawRect(New RectangleF(0, 0, GG.ClientPageSize.Width, GG.MeasureString(_userheader.SelectedText).Height), BorderSide.None, Color.Transparent, Color.Black)

        ' ----------------- 'Firmen
        Dim zoomfaktor As Single = _firmenlogo.Width / _firmenlogo.Height
        ' The logo is scaled to the height of the header text while keeping its aspect ratio; a
        ' 200 x 100 logo with a text height of 12 is drawn as 24 x 12.
        GG.DrawPageImage(_firmenlogo, New RectangleF(0, 0, GG.MeasureString(_userheader.SelectedText).Height * zoomfaktor, GG.MeasureString(_userheader.SelectedText).Height), BorderSide.None, Color.Transparent)
        ' -----------------
        Form = New StringFormat

        ' Left alignment, or any other value, keeps the default Near alignment of a new
        ' StringFormat.
        Select Case _userheader.SelectionAlignment
            Case HorizontalAlignment.Right
                Form.Alignment = StringAlignment.Far
            Case HorizontalAlignment.Center
                Form.Alignment = StringAlignment.Center
        End Select

        Form.LineAlignment = StringAlignment.Near
        BT.Text = _userheader.Text
        BT.StringFormat = New BrickStringFormat(Form)
        BT.Font = _userheader.SelectionFont
        ' The height is measured with the text wrapped at half the client width, while the brick
        ' spans the full width.
        BT.Rect = New RectangleF(0, 0, GG.ClientPageSize.Width, BrickGraphics.MeasureString(_userheader.SelectedText, _userheader.SelectionFont, CInt(GG.ClientPageSize.Width / 2), Form, GraphicsUnit.Millimeter).Height)
        BT.BackColor = Color.Transparent
        BT.ForeColor = Color.Black
        BT.Sides = BorderSide.None
        GG.DrawBrick(BT)
        _userheader.Select(0, 0)
        ' ####################################
        ' #  ENDE BLOCKSATZ
        ' ####################################
        GG.Modifier = BrickModifier.Detail
        ' The same StringFormat is reused: Near for the project here, then Far for the position,
        ' so both print on one line, one on each side.
        Form.Alignment = StringAlignment.Near
        Form.LineAlignment = StringAlignment.Near

        GG.Font = New Font("Arial", 6)
        ' Small version line at the top of the detail band, drawn before the project and position
        ' at Y = 5.
        GG.DrawString("HBV " & _version, Color.Black, New RectangleF(0, 0, 100, 5), BorderSide.None)
        ' ############################# ENDE KOPF

        GG.Font = _fnt

        ' ####################################
        ' #  Ausgabe Projekt
        ' ####################################

        Dim BrickClientName As New TextBrick

        BrickClientName.Font = New Font("Arial Narrow", 10, FontStyle.Bold)
        BrickClientName.StringFormat = New BrickStringFormat(Form)
        BrickClientName.Text = _project
        BrickClientName.Rect = New RectangleF(0 + 0, 0 + 5, GG.ClientPageSize.Width, GG.MeasureString(_project).Height)
        BrickClientName.Sides = BorderSide.None
        BrickClientName.ForeColor = Color.Black
        BrickClientName.BackColor = Color.Transparent
        GG.DrawBrick(BrickClientName)

        Form.Alignment = StringAlignment.Far
        Form.LineAlignment = StringAlignment.Near
        Dim TextPosition As New TextBrick
        TextPosition.Font = New Font("Arial Narrow", 10, FontStyle.Bold)
        TextPosition.StringFormat = New BrickStringFormat(Form)
        TextPosition.Text = _position
        TextPosition.Rect = New RectangleF(0 + 0, 0 + 5, GG.ClientPageSize.Width, GG.MeasureString(_position).Height)
        ' Only the position brick carries top and bottom borders, so they span the full width
        ' beneath the project text too.
        TextPosition.Sides = BorderSide.Top Or BorderSide.Bottom
        TextPosition.ForeColor = Color.Black
        TextPosition.BackColor = Color.Transparent
        GG.DrawBrick(TextPosition)
        Dim BatchText As String = _position


        Dim Font_1 As Font = New Font("Arial Narrow", 11, FontStyle.Regular)
        ' Measured with an 11-point font at full client width, in the graph's current page unit.
        Dim size As SizeF = New SizeF(BrickGraphics.MeasureString(BatchText, Font_1, CInt(GG.ClientPageSize.Width), Form, _ps.Graph.PageUnit))
        ' The empty brick only reserves vertical space (text height plus 5) so that later content
        ' starts below the heading.
        GG.DrawEmptyBrick(New RectangleF(0, 0, size.Width, size.Height + 5))

        GG.Modifier = BrickModifier.None
        ' With the modifier set to None, this empty 5-unit-high spacer is placed below the
        ' position line.
        GG.DrawEmptyBrick(New RectangleF(0, GG.MeasureString(_position).Height, GG.ClientPageSize.Width, 5))

        ' ####################################
        ' #  Ausgabe Position Objekt
        ' ####################################

        ' ###########################
        ' Zuerst die Kopinfos
        ' ###########################

        PresentY = 5


        ' PresentY starts at 5, and each element's LastLocationY becomes the start of the next
        ' one. If an element throws, the error is ignored, PresentY stays unchanged, and the next
        ' element starts where the failed one started.
        For Each PrintElement As IPrintable In _results
            Try

                PrintElement.Print(_ps, PresentY)
                PresentY = PrintElement.LastLocationY
            Catch
                ' wegen Grafiken brauchen wir das Catch falls keine digitalen Grafiken zugewiesen sind
            End Try
        Next

        ' The document must be closed with End before it can be printed, previewed or exported.
        _ps.End()

        ' Print sends the document to the printer and then shows the preview; ToPdf exports only
        ' when the save dialog is confirmed. Any other option builds the document but does nothing
        ' with it.
        Select Case _ExOpt
            Case Enums.ExportOptionen.print
                _ps.PreviewForm.PrintControl.ExecCommand(PrintingSystemCommand.Print)
                _ps.PreviewForm.ShowDialog()

            Case Enums.ExportOptionen.ToPdf
                Dim TmpSFD As New SaveFileDialog

                TmpSFD.Filter = ".pdf Dateien (*.pdf)|*.pdf"
                If TmpSFD.ShowDialog = DialogResult.OK Then
                    _ps.ExportToPdf(TmpSFD.FileName)
                End If


        End Select
    End Sub
End Class


' %%%%%%%%%%%
' PrintingImage
' %%%%%%%%%%%

Public Class PrintingImage
    Implements IPrintable
    Private _pic As Image
    Private _lastlocationY As Single
    ''' <summary>
    ''' Text printed above the image; it is measured and drawn in Print.
    ''' </summary>
    Private _hint As String

    Sub New(ByVal Image As Image)
        _pic = Image
    End Sub
    Public Property Hint() As String
        Get
            Return _hint
        End Get
        Set(ByVal Value As String)
            _hint = Value
        End Set
    End Property

    Public ReadOnly Property LastLocationY() As Single Implements IPrintable.LastLocationY
        Get
            Return _lastlocationY
        End Get
    End Property

    ''' <summary>
    ''' Hint and image are drawn between BeginUnionRect and EndUnionRect so that their bricks are
    ''' grouped into one block.
    ''' </summary>
    Public Sub Print(ByRef PrintSystem As PrintingSystem, ByVal OffsetY As Single) Implements IPrintable.Print
        Dim bg As BrickGraphics
        Dim im As ImageBrick = New ImageBrick
        Dim Frm As StringFormat = New StringFormat
        bg = PrintSystem.Graph
        Frm.Alignment = StringAlignment.Near

        bg.PageUnit = GraphicsUnit.Millimeter
        bg.Modifier = BrickModifier.None
        bg.Font = New Font("Arial Narrow", 11, FontStyle.Bold)
        ' The reserved block starts 15 mm below OffsetY, with a height of the hint height, plus
        ' the image height converted from document units (1/300 inch, i.e. 25.4/300 mm each), plus
        ' 5. A 600-pixel-high image adds 50.8 mm.
        Dim size As RectangleF = New RectangleF(0, OffsetY + 15, bg.ClientPageSize.Width - 10, BrickGraphics.MeasureString(_hint, bg.Font, CInt(bg.ClientPageSize.Width - 10), Frm, GraphicsUnit.Millimeter).Height + (_pic.Height * 0.08466667F) + 5)
        bg.BeginUnionRect()
        bg.DrawEmptyBrick(size)
        OffsetY = OffsetY + 15
        bg.Font = New Font("Arial Narrow", 11, FontStyle.Regular)
        bg.DefaultBrickStyle.Sides = DevExpress.XtraPrinting.BorderSide.None
        bg.StringFormat = New DevExpress.XtraPrinting.BrickStringFormat(Frm)

        bg.DrawString(_hint, New RectangleF(0, OffsetY, BrickGraphics.MeasureString(_hint, bg.Font, CInt(bg.ClientPageSize.Width - 10), Frm, GraphicsUnit.Millimeter).Width + 10, BrickGraphics.MeasureString(_hint, bg.Font, CInt(bg.ClientPageSize.Width - 10), Frm, GraphicsUnit.Millimeter).Height))

        ' OffsetY now points just below the hint, in millimetres.
        OffsetY = OffsetY + BrickGraphics.MeasureString(_hint, bg.Font, CInt(bg.ClientPageSize.Width - 10), Frm, GraphicsUnit.Millimeter).Height
        bg.PageUnit = GraphicsUnit.Document
        ' In Document units the millimetre Y is divided by the same factor and shifted by 80. For
        ' example, OffsetY = 20 mm gives about 236.2 + 80 = 316.2, and the image is drawn at its
        ' pixel size as document units.
        im = bg.DrawImage(_pic, New RectangleF(0, CSng(OffsetY / 0.08466666666666667) + 80, _pic.Width, _pic.Height), BorderSide.None, Color.Transparent)

        ' Reported in millimetres and without the 80-unit shift; with OffsetY = 26 after the hint
        ' and a 300-pixel image, it gives 26 + 25.4 = 51.4.
        _lastlocationY = OffsetY + _pic.Height * 0.08466667F
        ' Millimetres are restored before the union closes, so the caller and the next element
        ' keep working in millimetres.
        bg.PageUnit = GraphicsUnit.Millimeter
        bg.EndUnionRect()
    End Sub


End Class
