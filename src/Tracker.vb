''' <summary>
''' Keeps a track bar and a position text box in step, converting between a point index along a span
''' and a position shown as span/1000. Scrolling writes the derived position into the text box and
''' raises PositionChanged. Typing a number moves the bar to the matching index, clamped to its
''' range, and raises the same event. The imScroll flag stops the scroll handler's own text update
''' from being converted back into an index.
''' </summary>
<System.ComponentModel.DefaultEvent("PositionChanged")> _
Public Class Tracker

  Private stuetzweite As Double
  Private rp As Integer
  Private imScroll As Boolean
  Public Sub New()
    MyBase.new()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu
        stuetzweite = 4000
        rp = 200
        HBVTracker.Minimum = 0
        HBVTracker.Maximum = 200
        HBVTracker.TickFrequency = 5
    End Sub
  Public Property TraegerStuetzweite() As Double
    Get
      Return stuetzweite
    End Get
    Set(ByVal Value As Double)
      stuetzweite = Value
    End Set
  End Property

  Public Property PositionsText() As String
    Get
      Return Label_TextPosition.Text
    End Get
    Set(ByVal Value As String)
      Label_TextPosition.Text = Value
    End Set
  End Property
  Public Property Rechenpunkte() As Integer
    Get
      Return rp
    End Get
    Set(ByVal Value As Integer)
      ' The bar's maximum follows this count, so each bar step is one point of the span.
      rp = Value
      HBVTracker.Minimum = 0
      HBVTracker.Maximum = Value
      HBVTracker.TickFrequency = 5
    End Set
  End Property
  Public Property Ort() As Double
    Get
      Return Parsing.ParseDbl(Tbx_Position.Text)
    End Get
    Set(ByVal Value As Double)
      If IsNumeric(Value) = True Then
        Tbx_Position.Text = (Value / 1000).ToString("0.00")
      End If
    End Set
  End Property
  Public Property IndexPunkt() As Integer
    Get
      Return HBVTracker.Value
    End Get
    Set(ByVal Value As Integer)
      HBVTracker.Value = Value
    End Set
  End Property

  Public Event PositionChanged As PositionChangeDelegate

  Private Sub HBVTracker_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles HBVTracker.Scroll
    imScroll = True
    ' Example: span 4000, 200 points, bar value 50 gives 4000/200*50/1000 = 1.00.
    Tbx_Position.Text = (stuetzweite / rp * HBVTracker.Value / 1000).ToString("0.00")
    imScroll = False
    RaiseEvent PositionChanged(Me, New EventArgs)
  End Sub

  Private Sub Tbx_Position_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tbx_Position.TextChanged
    If Not imScroll AndAlso IsNumeric(Tbx_Position.Text) = True Then
      ' This inverts the scroll formula. For example, "1.00" gives 4000/1/1000 = 4, then 200/4 =
      ' 50. Text of 0 divides to infinity and yields index 0.
      Dim punkt As Integer = CInt(rp / (stuetzweite / CDbl(Tbx_Position.Text) / 1000))
      ' Clamping keeps typed positions beyond either end of the span from throwing when assigned
      ' to the bar.
      HBVTracker.Value = Math.Max(HBVTracker.Minimum, Math.Min(HBVTracker.Maximum, punkt))
      RaiseEvent PositionChanged(Me, New EventArgs)
    End If
  End Sub

  Public Delegate Sub PositionChangeDelegate(ByVal sender As Object, ByVal e As System.EventArgs)

End Class
