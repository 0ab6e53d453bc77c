Imports System.IO
Imports System.Text
Imports System.Globalization

''' <summary>
''' Writes the connector cross-section of PicBox_Verbinderanordnung as an ASCII DXF R2000 (AC1015)
''' file in mm at 1:1: the geometry of Grafix.VerbinderQuerschnittDraw, or of
''' Grafix.VerbinderQuerschnittDippelDraw for a log beam. x = 0 is the left slab edge, y = 0 the
''' underside of the timber, y points up. Write errors are not caught here; the caller shows
''' Sprache.EM_SavingError.
''' </summary>
Public Class DxfExport

    Private ReadOnly Beton As New DxfAttributes("BETON", DxfColor.Gray, 0, "Continuous")
    Private ReadOnly Schalung As New DxfAttributes("SCHALUNG", DxfColor.Brown, 0, "Continuous")
    Private ReadOnly Holz As New DxfAttributes("HOLZ", DxfColor.Wood, 0, "Continuous")
    Private ReadOnly Verbinder As New DxfAttributes("VERBINDER", DxfColor.White, 0, "Continuous")
    Private ReadOnly Bewehrung As New DxfAttributes("BEWEHRUNG", DxfColor.Blue, 50, "Continuous")
    Private ReadOnly Bemassung As New DxfAttributes("BEMASSUNG", DxfColor.Green, 0, "Continuous")
    Private ReadOnly Beschriftung As New DxfAttributes("TEXT", DxfColor.White, 0, "Continuous")

    ''' <summary>
    ''' Text height in mm of dimensions and labels.
    ''' </summary>
    Private Const TextHoehe As Double = 10

    Private _sb As StringBuilder
    Private _handle As Integer
    Private _modelSpace As String
    Private _xmin, _ymin, _xmax, _ymax As Double

    Public Sub New()
    End Sub

    Public Sub ExportVerbinderQuerschnitt(ByVal Hbv As HbvTraeger, ByVal FileName As String)
        Dim layer() As DxfAttributes = {New DxfAttributes(), Beton, Schalung, Holz, Verbinder, Bewehrung, Bemassung, Beschriftung}
        _sb = New StringBuilder
        _handle = &H10
        _xmin = Double.MaxValue : _ymin = Double.MaxValue : _xmax = Double.MinValue : _ymax = Double.MinValue

        ' The nine R2000 tables with their standard entries (layer 0, line types ByBlock, ByLayer
        ' and Continuous, text style STANDARD, APPID ACAD, DIMSTYLE Standard, model and paper space),
        ' every table, record, block, entity and object with its handle and owner.
        W(0, "SECTION", 2, "TABLES")
        Dim t As String
        For Each leer As String In New String() {"VPORT", "VIEW", "UCS"}
            Tabelle(leer, 0) : W(0, "ENDTAB")
        Next
        t = Tabelle("LTYPE", 3)
        For Each lt As String In New String() {"ByBlock", "ByLayer", "Continuous"}
            W(0, "LTYPE", 5, Handle(), 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbLinetypeTypeTableRecord", 2, lt, 70, 0, 3, "", 72, 65, 73, 0, 40, 0.0)
        Next
        W(0, "ENDTAB")
        t = Tabelle("LAYER", layer.Length)
        For Each a As DxfAttributes In layer
            W(0, "LAYER", 5, Handle(), 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbLayerTableRecord", 2, a.Layer, 70, 0, 62, a.Color, 6, If(a.LineType = "BYLAYER", "Continuous", a.LineType))
        Next
        W(0, "ENDTAB")
        t = Tabelle("STYLE", 1)
        W(0, "STYLE", 5, Handle(), 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbTextStyleTableRecord", 2, "STANDARD", 70, 0, 40, 0.0, 41, 1.0, 50, 0.0, 71, 0, 42, TextHoehe, 3, "txt", 4, "")
        W(0, "ENDTAB")
        t = Tabelle("APPID", 1)
        W(0, "APPID", 5, Handle(), 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbRegAppTableRecord", 2, "ACAD", 70, 0)
        W(0, "ENDTAB")
        t = Tabelle("DIMSTYLE", 1)
        W(0, "DIMSTYLE", 105, Handle(), 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbDimStyleTableRecord", 2, "Standard", 70, 0)
        W(0, "ENDTAB")
        t = Tabelle("BLOCK_RECORD", 2)
        _modelSpace = Handle()
        W(0, "BLOCK_RECORD", 5, _modelSpace, 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbBlockTableRecord", 2, "*Model_Space")
        Dim paperSpace As String = Handle()
        W(0, "BLOCK_RECORD", 5, paperSpace, 330, t, 100, "AcDbSymbolTableRecord", 100, "AcDbBlockTableRecord", 2, "*Paper_Space")
        W(0, "ENDTAB", 0, "ENDSEC", 0, "SECTION", 2, "BLOCKS")
        For Each b As String() In New String()() {New String() {_modelSpace, "*Model_Space", "0"}, New String() {paperSpace, "*Paper_Space", "1"}}
            W(0, "BLOCK", 5, Handle(), 330, b(0), 100, "AcDbEntity")
            If b(2) = "1" Then W(67, 1)
            W(8, "0", 100, "AcDbBlockBegin", 2, b(1), 70, 0, 10, 0.0, 20, 0.0, 30, 0.0, 3, b(1), 1, "")
            W(0, "ENDBLK", 5, Handle(), 330, b(0), 100, "AcDbEntity")
            If b(2) = "1" Then W(67, 1)
            W(8, "0", 100, "AcDbBlockEnd")
        Next
        W(0, "ENDSEC", 0, "SECTION", 2, "ENTITIES")
        If Hbv.Holzbalken.IsDippelbaum Then
            DippelQuerschnitt(Hbv)
        Else
            RechteckQuerschnitt(Hbv)
        End If
        ' Root dictionary with the group dictionary.
        Dim root As String = Handle(), gruppen As String = Handle()
        W(0, "ENDSEC", 0, "SECTION", 2, "OBJECTS")
        W(0, "DICTIONARY", 5, root, 330, "0", 100, "AcDbDictionary", 281, 1, 3, "ACAD_GROUP", 350, gruppen)
        W(0, "DICTIONARY", 5, gruppen, 330, root, 100, "AcDbDictionary", 281, 1)
        W(0, "ENDSEC", 0, "EOF")

        Dim body As String = _sb.ToString
        _sb = New StringBuilder
        W(0, "SECTION", 2, "HEADER", 9, "$ACADVER", 1, "AC1015", 9, "$DWGCODEPAGE", 3, "ANSI_1252", 9, "$INSUNITS", 70, 4)
        W(9, "$EXTMIN", 10, _xmin, 20, _ymin, 30, 0.0, 9, "$EXTMAX", 10, _xmax, 20, _ymax, 30, 0.0)
        W(9, "$HANDSEED", 5, Handle(), 0, "ENDSEC", 0, "SECTION", 2, "CLASSES", 0, "ENDSEC")
        File.WriteAllText(FileName, _sb.ToString & body, Encoding.ASCII)
    End Sub

    ''' <summary>
    ''' Rectangular beam as VerbinderQuerschnittDraw: slab EffPlattenbreite x Plattendicke,
    ''' formwork, centred beam, the connector rows at the slab underside with the 45° projection
    ''' 0.707, the dimension chains, the labels and, for slabs over 100 mm, the reinforcement.
    ''' </summary>
    Private Sub RechteckQuerschnitt(ByVal Hbv As HbvTraeger)
        Dim bp As Double = Hbv.BetonPlatte.EffPlattenbreite, d As Double = Hbv.BetonPlatte.Plattendicke
        Dim s As Double = Hbv.Schalungsdicke, b As Double = Hbv.Holzbalken.Balkenbreite, h As Double = Hbv.Holzbalken.Balkenhoehe
        Dim xb As Double = (bp - b) / 2
        Flaeche(Beton, Rechteck(0, h + s, bp, d), True)
        If s > 0 Then Flaeche(Schalung, Rechteck(0, h, bp, s), True)
        Flaeche(Holz, Rechteck(xb, 0, b, h), True)

        Dim m As New DxfMTextEntityData
        m.Ipx = bp : m.Ipy = h + s + d : m.Height = TextHoehe : m.Width = bp : m.AttachmentPoint = 3
        m.Text = Hbv.BetonPlatte.Festigkeitsklasse & " b/h = " & CStr(bp) & "/" & CStr(d) & " mm"
        MTextEntity(m)
        m = New DxfMTextEntityData
        m.Ipx = bp / 2 : m.Ipy = h / 2 : m.Height = TextHoehe : m.Width = bp : m.AttachmentPoint = 5
        m.Text = Hbv.Holzbalken.Festigkeitsklasse & "\Pb/h = " & CStr(b) & "/" & CStr(h) & " mm\P" & Hbv.Schubfuge.Verbindertyp.Schraubenbezeichnung
        MTextEntity(m)

        ' Rows of 20 mm with the edge distance e1 and the gaps du, as the drawer spaces them.
        Dim n As Integer = Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen
        Dim du, e1 As Double
        If Not Hbv.Schubfuge.VerbinderBrandschutzOptimiert Then
            du = (b - n * 20) / (n + 1)
            e1 = du
            If e1 < 30 Then e1 = 30 : du = (b - 2 * e1 - n * 20) / (n - 1)
            If du < 20 Then e1 = 30 : du = 20
        Else
            du = 20
            e1 = If(n = 1, (b - du) / 2, (b - n * du - (n - 1) * du) / 2)
        End If
        Dim x As Double = xb + e1
        For r As Integer = 0 To n - 1
            Schraube(Hbv, x, h + s, 0.707)
            Schraube(Hbv, x + 20, h + s, 0.707)
            x += du + 20
        Next

        Masz(0, h + s + d, bp, h + s + d, bp.ToString, MaszLinie.Place.Oben, 30)
        Masz(bp, h + s + d, bp, h + s, Format(d, "0"), MaszLinie.Place.Rechts, 3)
        If s > 0 Then Masz(0, h + s, 0, h, Format(s, "0"), MaszLinie.Place.Rechts, 0)
        Reihenkette(xb, e1, du, n)
        If d > 100 Then Bewehrungsbuegel(bp / 2, h + s, b, d)
    End Sub

    ''' <summary>
    ''' Log beam as VerbinderQuerschnittDippelDraw: a 1000 mm strip of slab and logs, the logs
    ''' (top corners rounded with RadiusDippelbaum, at most half the width as in DippelBaum)
    ''' centred on the strip and cut at its edges, two connectors 10 mm either side of each log
    ''' centre, and the drawer's dimensions.
    ''' </summary>
    Private Sub DippelQuerschnitt(ByVal Hbv As HbvTraeger)
        Dim d As Double = Hbv.BetonPlatte.Plattendicke, b As Double = Hbv.Holzbalken.Balkenbreite, h As Double = Hbv.Holzbalken.Balkenhoehe
        Dim r As Double = System.Math.Min(Hbv.Holzbalken.RadiusDippelbaum, b / 2)
        Dim n As Integer = CInt(System.Math.Ceiling(1000 / b))
        Dim x0 As Double = -0.5 * (n * b - 1000)

        ' Concrete fills the strip down to the tops of the logs.
        Dim fuellung As New List(Of DxfHatchEdgeData)
        fuellung.Add(DxfHatchEdgeData.Line(0, h + d, 1000, h + d))
        fuellung.Add(DxfHatchEdgeData.Line(1000, h + d, 1000, Oberkante(x0 + (n - 1) * b, b, h, r, 1000)))
        For i As Integer = n - 1 To 0 Step -1
            fuellung.AddRange(Oberseite(x0 + i * b, b, h, r, 0, 1000))
        Next
        fuellung.Add(DxfHatchEdgeData.Line(0, Oberkante(x0, b, h, r, 0), 0, h + d))
        Flaeche(Beton, fuellung, False)
        For Each k As DxfHatchEdgeData In Rechteck(0, 0, 1000, h + d)
            Linie(Beton, k.X1, k.Y1, k.X2, k.Y2)
        Next
        For i As Integer = 0 To n - 1
            Dim xl As Double = x0 + i * b, a As Double = System.Math.Max(xl, 0), e As Double = System.Math.Min(xl + b, 1000)
            Dim log As New List(Of DxfHatchEdgeData)
            log.Add(DxfHatchEdgeData.Line(a, 0, e, 0))
            log.Add(DxfHatchEdgeData.Line(e, 0, e, Oberkante(xl, b, h, r, e)))
            log.AddRange(Oberseite(xl, b, h, r, 0, 1000))
            log.Add(DxfHatchEdgeData.Line(a, Oberkante(xl, b, h, r, a), a, 0))
            Flaeche(Holz, log, True)
        Next
        For i As Integer = 0 To n - 1
            Schraube(Hbv, x0 + (i + 0.5) * b - 10, h, 1)
            Schraube(Hbv, x0 + (i + 0.5) * b + 10, h, 1)
        Next

        Masz(0, h + d, 1000, h + d, "b = 1000 mm", MaszLinie.Place.Oben, 20)
        Masz(1000, h + d, 1000, h, d.ToString, MaszLinie.Place.Rechts, 20)
        Masz(x0 + 2 * b, h, x0 + 3 * b, h, b.ToString("0"), MaszLinie.Place.Unten, 50)
        Masz(x0 + 3 * b, h, x0 + 3 * b, 0, h.ToString, MaszLinie.Place.Rechts, 30)
        ' Rows 20 mm wide and 40 mm apart, centred on the beam in the middle of the strip.
        Dim reihen As Integer = Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen
        Reihenkette(500 - b / 2, (b - (reihen * 20 + (reihen - 1) * 40)) / 2.0, 40, reihen)
        If d > 100 Then Bewehrungsbuegel(500, h, b, d)
    End Sub

    ''' <summary>
    ''' Dimension chain of n connector rows along the beam underside from x: rand, then 20 and
    ''' abstand for each gap, 20 and rand.
    ''' </summary>
    Private Sub Reihenkette(ByVal x As Double, ByVal rand As Double, ByVal abstand As Double, ByVal n As Integer)
        Dim kette As New List(Of Double)
        kette.Add(rand)
        For r As Integer = 0 To n - 2
            kette.Add(20) : kette.Add(abstand)
        Next
        kette.Add(20) : kette.Add(rand)
        For Each l As Double In kette
            Masz(x, 0, x + l, 0, Format(l, "0"), MaszLinie.Place.Unten, 20)
            x += l
        Next
    End Sub

    ''' <summary>
    ''' Top of the log from xl to xl + b at x: h, or on a corner arc of radius r.
    ''' </summary>
    Private Shared Function Oberkante(ByVal xl As Double, ByVal b As Double, ByVal h As Double, ByVal r As Double, ByVal x As Double) As Double
        Dim dx As Double = System.Math.Max(0, System.Math.Max(xl + r - x, x - (xl + b - r)))
        Return h - r + System.Math.Sqrt(System.Math.Max(0, r * r - dx * dx))
    End Function

    ''' <summary>
    ''' Top of the log from xl to xl + b within links..rechts, from right to left: right corner arc,
    ''' top line, left corner arc (arcs counter-clockwise).
    ''' </summary>
    Private Shared Function Oberseite(ByVal xl As Double, ByVal b As Double, ByVal h As Double, ByVal r As Double, ByVal links As Double, ByVal rechts As Double) As List(Of DxfHatchEdgeData)
        Dim a As Double = System.Math.Max(xl, links), e As Double = System.Math.Min(xl + b, rechts)
        Dim k As New List(Of DxfHatchEdgeData)
        If e > xl + b - r Then k.Add(DxfHatchEdgeData.Arc(xl + b - r, h - r, r, System.Math.Acos((e - (xl + b - r)) / r) * 180 / System.Math.PI, 90, True))
        If System.Math.Min(e, xl + b - r) > System.Math.Max(a, xl + r) Then k.Add(DxfHatchEdgeData.Line(System.Math.Min(e, xl + b - r), h, System.Math.Max(a, xl + r), h))
        If a < xl + r Then k.Add(DxfHatchEdgeData.Arc(xl + r, h - r, r, 90, System.Math.Acos((a - (xl + r)) / r) * 180 / System.Math.PI, True))
        Return k
    End Function

    ''' <summary>
    ''' Reinforcement of the drawers: a bar 25 mm above the slab underside across the beam width,
    ''' legs rising Plattendicke - 60 and 200 mm arms outward.
    ''' </summary>
    Private Sub Bewehrungsbuegel(ByVal xm As Double, ByVal yu As Double, ByVal b As Double, ByVal d As Double)
        Dim y1 As Double = yu + 25, y2 As Double = yu + d - 35
        Polylinie(Bewehrung, xm - b / 2 - 200, y2, xm - b / 2, y2, xm - b / 2, y1, xm + b / 2, y1, xm + b / 2, y2, xm + b / 2 + 200, y2)
    End Sub

    ''' <summary>
    ''' One screw as SOLLAVOVerbinderDraw_VB100 / _VB165 fill it (local mm, axis at x = 0, y down
    ''' from the slab underside, stretched by sy): head, shank, lower anchor, lower shank (5 or 33),
    ''' thread of 22 or 32 teeth 3.9 apart and the tip, as one solid outline.
    ''' </summary>
    Private Sub Schraube(ByVal Hbv As HbvTraeger, ByVal px As Double, ByVal py As Double, ByVal sy As Double)
        Dim vb100 As Boolean = Hbv.Schubfuge.Verbindertyp.SchraubenTyp = Enums.Verbindertyp.SOLLAVO_VB_100
        Dim l As Double = If(vb100, 5, 33), y0 As Double = l + 2
        Dim zaehne As Integer = If(vb100, 22, 32)
        Dim kopf() As Double = {4, -53.9, 4, -48.9, 6, -47.9, 6, -46.9, 3.05, -46.9, 3.05, -1.6, 6, -1.6, 6, 0, 3.6, 0, 3, 0.4, 3, 0.4 + l, 2.15, 2.4 + l}
        Dim p As New List(Of Double)(kopf)
        For k As Integer = 0 To zaehne - 1
            Dim yk As Double = y0 + 3.9 * k
            p.AddRange(New Double() {3.65, yk + 0.8, 2.15, yk + 0.9})
            p.AddRange(If(k < zaehne - 1, New Double() {2.15, yk + 3.9}, New Double() {2.15, yk + 3.6, 0.2, yk + 13.1, -0.2, yk + 13.1}))
        Next
        For k As Integer = zaehne - 1 To 0 Step -1
            Dim yk As Double = y0 + 3.9 * k
            p.AddRange(New Double() {-2.15, yk + 5.2, -2.15, yk + 2.9, -3.65, yk + 2.1})
        Next
        For i As Integer = kopf.Length - 2 To 0 Step -2
            p.Add(-kopf(i)) : p.Add(kopf(i + 1))
        Next
        For i As Integer = 0 To p.Count - 2 Step 2
            p(i) = px + p(i) : p(i + 1) = py - sy * p(i + 1)
        Next
        Flaeche(Verbinder, Polygon(p.ToArray), False)
    End Sub

    ''' <summary>
    ''' A dimension as MaszLinie.show draws it, in mm: horizontal for Oben/Unten, vertical for
    ''' Links/Rechts, the line offset away on the named side, extension lines, 45° ticks and the
    ''' text centred outside the line.
    ''' </summary>
    Private Sub Masz(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal text As String, ByVal place As MaszLinie.Place, ByVal offset As Double)
        Dim horizontal As Boolean = place = MaszLinie.Place.Oben Or place = MaszLinie.Place.Unten
        Dim seite As Double = If(place = MaszLinie.Place.Oben Or place = MaszLinie.Place.Rechts, 1, -1)
        Dim ax1 As Double = If(horizontal, x1, x1 + seite * offset), ay1 As Double = If(horizontal, y1 + seite * offset, y1)
        Dim ax2 As Double = If(horizontal, x2, x1 + seite * offset), ay2 As Double = If(horizontal, y1 + seite * offset, y2)
        Linie(Bemassung, x1, y1, ax1, ay1)
        Linie(Bemassung, x2, y2, ax2, ay2)
        Linie(Bemassung, ax1, ay1, ax2, ay2)
        Dim z As Double = TextHoehe / 4
        Linie(Bemassung, ax1 - z, ay1 - z, ax1 + z, ay1 + z)
        Linie(Bemassung, ax2 - z, ay2 - z, ax2 + z, ay2 + z)
        ' Text outside the line (its baseline z away, or z + height where the text grows
        ' towards the line), turned by 90° for vertical dimensions.
        Dim abstand As Double = If((seite > 0) = horizontal, z, z + TextHoehe)
        Dim t As New DxfTextEntityData((ax1 + ax2) / 2, (ay1 + ay2) / 2, (ax1 + ax2) / 2, (ay1 + ay2) / 2, TextHoehe, 1, 0, 1, 0, text, "STANDARD", If(horizontal, 0, 90))
        If horizontal Then t.Apy += seite * abstand Else t.Apx += seite * abstand
        t.Ipx = t.Apx : t.Ipy = t.Apy
        TextEntity(t)
    End Sub

    Private Shared Function Rechteck(ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal h As Double) As List(Of DxfHatchEdgeData)
        Return Polygon(New Double() {x, y, x + w, y, x + w, y + h, x, y + h})
    End Function

    ''' <summary>
    ''' Closed line edges through the points x0, y0, x1, y1, ...
    ''' </summary>
    Private Shared Function Polygon(ByVal xy() As Double) As List(Of DxfHatchEdgeData)
        Dim k As New List(Of DxfHatchEdgeData)
        For i As Integer = 0 To xy.Length - 2 Step 2
            Dim j As Integer = (i + 2) Mod xy.Length
            k.Add(DxfHatchEdgeData.Line(xy(i), xy(i + 1), xy(j), xy(j + 1)))
        Next
        Return k
    End Function

    ''' <summary>
    ''' A solid HATCH bounded by the edges, drawn first as LINE/ARC entities when umriss is set.
    ''' </summary>
    Private Sub Flaeche(ByVal a As DxfAttributes, ByVal kanten As List(Of DxfHatchEdgeData), ByVal umriss As Boolean)
        Entity("HATCH", a, "AcDbHatch")
        W(10, 0.0, 20, 0.0, 30, 0.0, 210, 0.0, 220, 0.0, 230, 1.0, 2, "SOLID", 70, 1, 71, 0, 91, 1, 92, 1, 93, kanten.Count)
        For Each k As DxfHatchEdgeData In kanten
            If k.Type = 1 Then
                W(72, 1, 10, k.X1, 20, k.Y1, 11, k.X2, 21, k.Y2)
            Else
                W(72, 2, 10, k.X1, 20, k.Y1, 40, k.Radius, 50, k.Angle1, 51, k.Angle2, 73, If(k.Ccw, 1, 0))
            End If
            Ausdehnung(k.X1, k.Y1)
        Next
        W(97, 0, 75, 0, 76, 1, 98, 0)
        If Not umriss Then Return
        For Each k As DxfHatchEdgeData In kanten
            If k.Type = 1 Then
                Linie(a, k.X1, k.Y1, k.X2, k.Y2)
            Else
                Entity("ARC", a, "AcDbCircle")
                W(10, k.X1, 20, k.Y1, 30, 0.0, 40, k.Radius, 100, "AcDbArc", 50, k.Angle1, 51, k.Angle2)
            End If
        Next
    End Sub

    Private Sub Linie(ByVal a As DxfAttributes, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Entity("LINE", a, "AcDbLine")
        W(10, x1, 20, y1, 30, 0.0, 11, x2, 21, y2, 31, 0.0)
        Ausdehnung(x1, y1) : Ausdehnung(x2, y2)
    End Sub

    Private Sub Polylinie(ByVal a As DxfAttributes, ByVal ParamArray xy() As Double)
        Entity("LWPOLYLINE", a, "AcDbPolyline")
        W(90, xy.Length \ 2, 70, 0, 43, 0.0)
        For i As Integer = 0 To xy.Length - 2 Step 2
            W(10, xy(i), 20, xy(i + 1))
            Ausdehnung(xy(i), xy(i + 1))
        Next
    End Sub

    Private Sub TextEntity(ByVal t As DxfTextEntityData)
        Entity("TEXT", Beschriftung, "AcDbText")
        W(10, t.Ipx, 20, t.Ipy, 30, 0.0, 40, t.Height, 1, Kodiert(t.Text), 50, t.Angle, 41, t.XScaleFactor, 7, t.Style, 71, t.TextGenerationFlags, 72, t.HJustification)
        W(11, t.Apx, 21, t.Apy, 31, 0.0, 100, "AcDbText", 73, t.VJustification)
        Dim breite As Double = t.Text.Length * t.Height * 0.7, c As Double = System.Math.Cos(t.Angle * System.Math.PI / 180), s As Double = System.Math.Sin(t.Angle * System.Math.PI / 180)
        For Each u As Double In New Double() {-breite / 2, breite / 2}
            For Each v As Double In New Double() {0, t.Height}
                Ausdehnung(t.Apx + u * c - v * s, t.Apy + u * s + v * c)
            Next
        Next
    End Sub

    Private Sub MTextEntity(ByVal m As DxfMTextEntityData)
        Entity("MTEXT", Beschriftung, "AcDbMText")
        W(10, m.Ipx, 20, m.Ipy, 30, 0.0, 40, m.Height, 41, m.Width, 71, m.AttachmentPoint, 72, m.DrawingDirection, 1, Kodiert(m.Text), 7, m.Style, 50, m.Angle)
    End Sub

    ''' <summary>
    ''' Characters outside ASCII as DXF unicode escapes \U+XXXX.
    ''' </summary>
    Private Shared Function Kodiert(ByVal s As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In s
            If AscW(c) > 126 Then sb.Append("\U+" & AscW(c).ToString("X4")) Else sb.Append(c)
        Next
        Return sb.ToString
    End Function

    Private Sub Entity(ByVal typ As String, ByVal a As DxfAttributes, ByVal subclass As String)
        W(0, typ, 5, Handle(), 330, _modelSpace, 100, "AcDbEntity", 8, a.Layer)
        If a.Width > 0 Then W(370, a.Width)
        W(100, subclass)
    End Sub

    Private Function Tabelle(ByVal name As String, ByVal anzahl As Integer) As String
        Dim h As String = Handle()
        W(0, "TABLE", 2, name, 5, h, 330, "0", 100, "AcDbSymbolTable", 70, anzahl)
        If name = "DIMSTYLE" Then W(100, "AcDbDimStyleTable")
        Return h
    End Function

    Private Function Handle() As String
        _handle += 1
        Return _handle.ToString("X")
    End Function

    Private Sub Ausdehnung(ByVal x As Double, ByVal y As Double)
        _xmin = System.Math.Min(_xmin, x) : _xmax = System.Math.Max(_xmax, x)
        _ymin = System.Math.Min(_ymin, y) : _ymax = System.Math.Max(_ymax, y)
    End Sub

    ''' <summary>
    ''' Writes group code / value pairs. Reals get up to 12 decimals, so that the ends of arc edges,
    ''' which readers compute from the angles, meet the line edges of a hatch loop.
    ''' </summary>
    Private Sub W(ByVal ParamArray paare() As Object)
        For i As Integer = 0 To paare.Length - 2 Step 2
            Dim v As Object = paare(i + 1)
            If TypeOf v Is Double Then v = CDbl(v).ToString("0.0###########", CultureInfo.InvariantCulture)
            _sb.Append(CStr(paare(i)).PadLeft(3)).Append(vbCrLf).Append(CStr(v)).Append(vbCrLf)
        Next
    End Sub

End Class
