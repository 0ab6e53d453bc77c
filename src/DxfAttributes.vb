''' <summary>
''' Holds the layer name, colour number, line width and line type for one drawing entity. The
''' parameterless constructor gives layer "0", colour 7, width 0 and line type BYLAYER. Reading
''' LineType returns "BYLAYER" whenever the stored type has zero length, so an empty type set
''' through the constructor or the setter still reads back as BYLAYER.
''' </summary>
Public Class DxfAttributes
    Public Sub New()
        Me.New("0", 7, 0, "BYLAYER")
    End Sub

    Public Sub New(ByVal layer As String, _
                    ByVal color As Integer, _
                    ByVal width As Integer, _
                    ByVal ltype As String)
        Me.Layer = layer
        Me.Color = color
        Me.Width = width
        Me.LineType = ltype
    End Sub
    Private _layer As String
    Public Property Layer() As String
        Get
            Return _layer
        End Get
        Set(ByVal Value As String)
            _layer = Value
        End Set
    End Property

    Private _lineType As String
    Public Property LineType() As String
        Get
            If Not _lineType.Length > 0 Then
                Return "BYLAYER"
            Else
                Return _lineType
            End If
        End Get
        Set(ByVal Value As String)
            _lineType = Value
        End Set
    End Property

    Private _color As Integer
    Public Property Color() As Integer
        Get
            Return _color
        End Get
        Set(ByVal Value As Integer)
            _color = Value
        End Set
    End Property

    Private _width As Integer
    Public Property Width() As Integer
        Get
            Return _width
        End Get
        Set(ByVal Value As Integer)
            _width = Value
        End Set
    End Property
End Class
