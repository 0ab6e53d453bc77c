Namespace Statik
    ''' <summary>
    ''' Interim (issue A): internal forces and deflection of the composite beam for one load
    ''' case. Issue C computes them.
    ''' </summary>
    Public Class Verbundtraegerschnittgroessen

        Public Sub New(ByVal hbv As HbvTraeger, ByVal Lastfall As Lastfall, ByVal Zeitpunkt As Enums.Zeitpunkt, ByVal Grenzzustand As Enums.Grenzzustand)
            Throw New NotImplementedException("issue C")
        End Sub

        Public ReadOnly Property Schnittgroessen As Zustandsvektor()
        Public ReadOnly Property Auflagerkraefte As Auflagerkraefte
        Public ReadOnly Property Durchbiegung(ByVal Index As Integer) As Double
            Get
                Return Schnittgroessen(Index).Verformung
            End Get
        End Property

    End Class
End Namespace
