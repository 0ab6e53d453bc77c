''' <summary>
''' Multi-line text counterpart of DxfTextEntityData, with width, attachment point and drawing
''' direction. It has no argument constructor, so callers set properties after creating it.
''' </summary>
Public Class DxfMTextEntityData

    ''' <summary>
    ''' Every property is assigned through its setter, so a new object never holds Nothing in Text
    ''' or Style until a caller sets it.
    ''' </summary>
    Public Sub New()
        ' default values
        Ipx = 0 : Ipy = 0 : Height = 10 : Width = 100 : AttachmentPoint = 7 : DrawingDirection = 1 : Text = "" : Style = "STANDARD" : Angle = 0
    End Sub

    ''' <summary>
    ''' Backing fields for the properties below; no setter checks its value, so negative sizes or
    ''' other odd values are stored unchanged.
    ''' </summary>
    Private _ipx, _ipy, _height, _width, _angle As Double
    Private _attachmentPoint, _drawingDirection As Integer
    Private _text, _style As String

    ''' <summary>
    ''' Ipx and Ipy are set separately, so a caller moving the object must assign both.
    ''' </summary>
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
    Public Property Height() As Double
        Get
            Return _height
        End Get
        Set(ByVal Value As Double)
            _height = Value
        End Set
    End Property
    Public Property Width() As Double
        Get
            Return _width
        End Get
        Set(ByVal Value As Double)
            _width = Value
        End Set
    End Property
    ''' <summary>
    ''' Angle is stored exactly as given, with no wrapping or unit conversion in this class.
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
    ''' AttachmentPoint and DrawingDirection are plain integer codes with no range check; the
    ''' constructor starts them at 7 and 1.
    ''' </summary>
    Public Property AttachmentPoint() As Integer
        Get
            Return _attachmentPoint
        End Get
        Set(ByVal Value As Integer)
            _attachmentPoint = Value
        End Set
    End Property
    Public Property DrawingDirection() As Integer
        Get
            Return _drawingDirection
        End Get
        Set(ByVal Value As Integer)
            _drawingDirection = Value
        End Set
    End Property
    ''' <summary>
    ''' Text and Style accept Nothing, which replaces the constructor's defaults.
    ''' </summary>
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
