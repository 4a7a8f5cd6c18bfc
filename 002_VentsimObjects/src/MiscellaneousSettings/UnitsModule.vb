Imports VentsimObjects
Namespace Global.MiscellaneousSettings
''' <summary>
''' Provides one routine that receives a QualaTro.TypeUnits array by reference.
''' </summary>
Friend Module UnitsModule

    ''' <summary>
    ''' With an empty body, callers get their array back unchanged.
    ''' </summary>
    Public Sub InitialiseUnits(ByRef units() As QualaTro.TypeUnits)
    End Sub

End Module
End Namespace
