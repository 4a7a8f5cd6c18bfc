' Holds a named gas attribute with a merge index, comment, sort order and GUID, plus per-gas
' values read and written by gas number.
Imports QualaTro
Public Class GasAttribute
    Private m_name As String
    Public mergeIndex As Integer
    Private m_guid As Guid
    Public comment As String
    Public sortOrder As Single
    Public Property Guid As Guid
        Get

        End Get
        Set(value As Guid)
        End Set
    End Property
    Public Sub New()
' Each new instance gets its own freshly generated GUID.
m_guid = Guid.NewGuid

End Sub

    Public Property name As String
        Get

        End Get
        Set
        End Set
    End Property
    Function GetValue(ByVal gasNumber As Integer) As Single

    End Function

    Sub SetValue(ByVal gasNumber As Integer, ByVal value As Single)
        
    End Sub

End Class
