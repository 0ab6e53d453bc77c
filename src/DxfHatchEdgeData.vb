''' <summary>
''' Describes one boundary edge as either a straight line (Type 1) or a circular arc (Type 2). All
''' constructors are private, so outside code creates edges only through the shared Line and Arc
''' functions, and each of these sets Defined to True. An arc keeps its centre in X1 and Y1 and
''' leaves X2 and Y2 at 0. A line leaves Radius, both angles and Ccw at their defaults.
''' </summary>
Public Class DxfHatchEdgeData
    ''' <summary>
    ''' An edge built this way has no geometry and Type stays 0; Defined False marks it as empty.
    ''' </summary>
    Private Sub New()
        Defined = False
    End Sub
    Private Sub New(ByVal x1 As Double, _
            ByVal y1 As Double, _
            ByVal x2 As Double, _
            ByVal y2 As Double)
        _x1 = x1
        _y1 = y1
        _x2 = x2
        _y2 = y2
        _type = 1
        _defined = True
    End Sub

    ''' <summary>
    ''' Arc form: x1 and y1 take the centre, and Ccw keeps the direction exactly as the caller
    ''' passes it.
    ''' </summary>
    Private Sub New(ByVal x1 As Double, _
                    ByVal y1 As Double, _
                    ByVal radius As Double, _
                    ByVal angle1 As Double, _
                    ByVal angle2 As Double, _
                    ByVal ccw As Boolean)
        _x1 = x1
        _y1 = y1
        _radius = radius
        _angle1 = angle1
        _angle2 = angle2
        _ccw = ccw
        _type = 2
        _defined = True
    End Sub

    ''' <summary>
    ''' A line edge (type 1) from X1,Y1 to X2,Y2.
    ''' </summary>
    Public Shared Function Line(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As DxfHatchEdgeData
        Return New DxfHatchEdgeData(x1, y1, x2, y2)
    End Function

    ''' <summary>
    ''' An arc edge (type 2) around the centre X1,Y1 from Angle1 to Angle2 (degrees).
    ''' </summary>
    Public Shared Function Arc(ByVal cx As Double, ByVal cy As Double, ByVal radius As Double, ByVal angle1 As Double, ByVal angle2 As Double, ByVal ccw As Boolean) As DxfHatchEdgeData
        Return New DxfHatchEdgeData(cx, cy, radius, angle1, angle2, ccw)
    End Function

    Private _type As Integer
    Private _x1 As Double
    Private _y1 As Double
    Private _x2 As Double
    Private _y2 As Double
    Private _radius As Double
    Private _angle1 As Double
    Private _angle2 As Double
    Private _defined, _ccw As Boolean

    ''' <summary>
    ''' 1 for a line and 2 for an arc as set by the constructors; the setter checks nothing and does
    ''' not clear the fields that belong to the other kind.
    ''' </summary>
    Public Property Type() As Integer
        Get
            Return _type
        End Get
        Set(ByVal Value As Integer)
            _type = Value
        End Set
    End Property
    Public Property X1() As Double
        Get
            Return _x1
        End Get
        Set(ByVal Value As Double)
            _x1 = Value
        End Set
    End Property
    Public Property Y1() As Double
        Get
            Return _y1
        End Get
        Set(ByVal Value As Double)
            _y1 = Value
        End Set
    End Property
    Public Property X2() As Double
        Get
            Return _x2
        End Get
        Set(ByVal Value As Double)
            _x2 = Value
        End Set
    End Property
    Public Property Y2() As Double
        Get
            Return _y2
        End Get
        Set(ByVal Value As Double)
            _y2 = Value
        End Set
    End Property
    Public Property Radius() As Double
        Get
            Return _radius
        End Get
        Set(ByVal Value As Double)
            _radius = Value
        End Set
    End Property
    Public Property Angle1() As Double
        Get
            Return _angle1
        End Get
        Set(ByVal Value As Double)
            _angle1 = Value
        End Set
    End Property
    Public Property Angle2() As Double
        Get
            Return _angle2
        End Get
        Set(ByVal Value As Double)
            _angle2 = Value
        End Set
    End Property
    ''' <summary>
    ''' True for every edge made by Line or Arc; only the setter can change it afterwards.
    ''' </summary>
    Public Property Defined() As Boolean
        Get
            Return _defined
        End Get
        Set(ByVal Value As Boolean)
            _defined = Value
        End Set
    End Property
    ''' <summary>
    ''' Meaningful only for arcs; a line edge keeps the default False.
    ''' </summary>
    Public Property Ccw() As Boolean
        Get
            Return _ccw
        End Get
        Set(ByVal Value As Boolean)
            _ccw = Value
        End Set
    End Property
End Class
