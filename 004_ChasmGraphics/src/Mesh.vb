Imports SharpDX
Imports System.Drawing

#Region "Mesh"
''' <summary>
''' Mesh declares no fields, so its methods share no stored state and may be called in any order.
''' </summary>
Public Class Mesh
#Region "Constructors"
    Public Sub New()

    End Sub
#End Region

#Region "Public methods"
    Public Sub Clear()
    End Sub
    Public Function IsEmpty() As Boolean
        ' Returns True for every instance, whatever AddTriangle or Clear calls came before.
        Return True
    End Function

    Public Sub AddTriangle(_v0 As Vector3, _v1 As Vector3, _v2 As Vector3)
    End Sub

    Public Sub RemoveDuplicateVertices()
    End Sub

    ''' <summary>
    ''' The result groups a Boolean, a Vector3 and a Single, computed from the two points _p0 and
    ''' _p1.
    ''' </summary>
    Public Function IntersectsRay(_p0 As Vector3, _p1 As Vector3) As Tuple(Of Boolean, Vector3, Single)

    End Function

    Public Sub Translate(_delta As Vector3)
    End Sub

    Public Sub Scale(_delta As Single, _center As Vector3)
    End Sub

    Public Sub Rotate(angle As Single, _center As Vector3)
    End Sub

#End Region

End Class
#End Region
