''' <summary>
''' Pipe design values
''' </summary>
Public Class PipeDesign

    ''' <summary>
    ''' Backing fields for P0 and P1, the derived start and end points.
    ''' </summary>
    Private _p0 As QualaTro.vectordbl3
    Private _p1 As QualaTro.vectordbl3

    ''' <summary>
    ''' Public fields: assigning a new object replaces it for every holder of this design.
    ''' </summary>
    Public Identity As AirwayIdentity
    Public Flag As PipeFlags
    Public TypeGroup As QualaTro.typeFittingSelect
    Public Fitting As Fittings
    Public Pump As PumpLink

    Public Sub New(ByRef pipe As Pipes)
    End Sub

    ''' <summary>
    ''' Friend, so only code in this assembly can reassign the owning pipe.
    ''' </summary>
    Friend Property Parent As Pipes

    ''' <summary>
    ''' derived 3 dimensional origin start point of the branch
    ''' </summary>
    Public Property P0() As QualaTro.vectordbl3
        Get
            Return Nothing
        End Get
        Set(ByVal value As QualaTro.vectordbl3)
        End Set
    End Property

    ''' <summary>
    ''' derived 3 dimensional target end point of the branch
    ''' </summary>
    Public Property P1() As QualaTro.vectordbl3
        Get
            Return Nothing
        End Get
        Set(ByVal Value As QualaTro.vectordbl3)
        End Set
    End Property

End Class
