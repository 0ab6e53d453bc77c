''' <summary>
''' Holds the placement, size, alignment, content and style of one text item as plain settable
''' fields. The parameterless constructor forwards to the full one with both points at the origin,
''' height 10, x-scale 1, flags and both justifications 0, text "text", style "STANDARD" and angle
''' 0. The full constructor copies its twelve arguments one to one, so callers must keep their
''' positional order.
''' </summary>
Public Class DxfTextEntityData
    Public Sub New()
        Me.New(0, 0, 0, 0, 10, 1, 0, 0, 0, "text", "STANDARD", 0)
    End Sub
    ''' <summary>
    ''' Six Doubles come first, then three Integers, two Strings and the Double angle last; swapping
    ''' two arguments of the same type compiles without complaint and silently moves values into the
    ''' wrong fields.
    ''' </summary>
    Public Sub New(ByVal ipx As Double, _
                    ByVal ipy As Double, _
                    ByVal apx As Double, _
                    ByVal apy As Double, _
                    ByVal height As Double, _
                    ByVal xScaleFactor As Double, _
                    ByVal textGenerationFlags As Integer, _
                    ByVal hJustification As Integer, _
                    ByVal vJustification As Integer, _
                    ByVal text As String, _
                    ByVal style As String, _
                    ByVal angle As Double)
        ' Two separate coordinate pairs are kept, ipx/ipy and apx/apy; the class never derives one
        ' from the other.
        _ipx = ipx
        _ipy = ipy
        _apx = apx
        _apy = apy
        _height = height
        _xScaleFactor = xScaleFactor
        _textGenerationFlags = textGenerationFlags
        _hJustification = hJustification
        _vJustification = vJustification
        _text = text
        _style = style
        _angle = angle
    End Sub
    Private _ipx As Double
    Private _ipy As Double
    Private _apx As Double
    Private _apy As Double
    Private _height As Double
    Private _xScaleFactor As Double
    Private _textGenerationFlags As Integer
    Private _hJustification As Integer
    Private _vJustification As Integer
    Private _text As String
    Private _style As String
    Private _angle As Double

    Public Property Ipx() As Double
        Get
            Return _ipx
        End Get
        Set(ByVal Value As Double)
            _ipx = Value
        End Set
    End Property
    Public Property Ipy() As Double
        Get
            Return _ipy
        End Get
        Set(ByVal Value As Double)
            _ipy = Value
        End Set
    End Property
    Public Property Apx() As Double
        Get
            Return _apx
        End Get
        Set(ByVal Value As Double)
            _apx = Value
        End Set
    End Property
    Public Property Apy() As Double
        Get
            Return _apy
        End Get
        Set(ByVal Value As Double)
            _apy = Value
        End Set
    End Property
    Public Property Height() As Double
        Get
            Return _height
        End Get
        Set(ByVal Value As Double)
            _height = Value
        End Set
    End Property
    Public Property XScaleFactor() As Double
        Get
            Return _xScaleFactor
        End Get
        Set(ByVal Value As Double)
            _xScaleFactor = Value
        End Set
    End Property
    ''' <summary>
    ''' Angle is the constructor's last argument, placed after the two strings and not next to
    ''' height and scale.
    ''' </summary>
    Public Property Angle() As Double
        Get
            Return _angle
        End Get
        Set(ByVal Value As Double)
            _angle = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; no bit of the flags is checked here.
    ''' </summary>
    Public Property TextGenerationFlags() As Integer
        Get
            Return _textGenerationFlags
        End Get
        Set(ByVal Value As Integer)
            _textGenerationFlags = Value
        End Set
    End Property
    ''' <summary>
    ''' Both justifications are plain Integers without a range check, 0 by default.
    ''' </summary>
    Public Property HJustification() As Integer
        Get
            Return _hJustification
        End Get
        Set(ByVal Value As Integer)
            _hJustification = Value
        End Set
    End Property
    Public Property VJustification() As Integer
        Get
            Return _vJustification
        End Get
        Set(ByVal Value As Integer)
            _vJustification = Value
        End Set
    End Property
    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal Value As String)
            _text = Value
        End Set
    End Property
    Public Property Style() As String
        Get
            Return _style
        End Get
        Set(ByVal Value As String)
            _style = Value
        End Set
    End Property


End Class
