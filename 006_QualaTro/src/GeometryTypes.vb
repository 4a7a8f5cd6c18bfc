Imports System.Runtime.CompilerServices
Imports SharpDX

''' <summary>
''' A point or vector held in double precision, for true (world) coordinates.
''' </summary>
<Serializable()>
Public Structure vectordbl3
    Public X As Double
    Public Y As Double
    Public Z As Double

    Public Sub New(_x As Double, _y As Double, _z As Double)
        X = _x : Y = _y : Z = _z
    End Sub

    ''' <summary>
    ''' Returns a copy, since vectordbl3 is a structure; changing the result leaves this value as it
    ''' was.
    ''' </summary>
    Public ReadOnly Property Position As vectordbl3
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Each coordinate is rounded to Single, about seven digits: X = 1234567.89 becomes
    ''' 1234567.875.
    ''' </summary>
    Public ReadOnly Property SharpDX As Vector3
        Get
            Return New Vector3(CSng(X), CSng(Y), CSng(Z))
        End Get
    End Property

    ''' <summary>
    ''' Straight-line distance, e.g. (0,0,0) to (3,4,0) gives 5.
    ''' </summary>
    Public Function distance(other As vectordbl3) As Double
        Return Math.Sqrt((X - other.X) ^ 2 + (Y - other.Y) ^ 2 + (Z - other.Z) ^ 2)
    End Function

    Public Shared Operator -(a As vectordbl3, b As vectordbl3) As vectordbl3
        Return New vectordbl3(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
    End Operator

    ''' <summary>
    ''' Single to Double widens exactly, so no coordinate changes.
    ''' </summary>
    Public Shared Widening Operator CType(v As Vector3) As vectordbl3
        Return New vectordbl3(v.X, v.Y, v.Z)
    End Operator

    ''' <summary>
    ''' Marked Widening, so it applies without a cast, yet it goes through SharpDX and rounds to
    ''' Single.
    ''' </summary>
    Public Shared Widening Operator CType(v As vectordbl3) As Vector3
        Return v.SharpDX
    End Operator
End Structure

Public Structure vectordbl2
    Public Z As Double
End Structure

Public Structure Point4F
    Public X As Single
    Public Y As Single
    Public Z As Single
    Public W As Single
End Structure

Public Structure point2D
    Public X As Double
End Structure

Public Structure point3F
    Public X As Single
End Structure

Public Class lineSegmentDbl3
End Class

Public Structure TypeFuseIndex
    Public Distance As Single
End Structure

Public Module VectorExtensions
    <Extension()>
    Public Function XY(v As Vector3) As Vector2
        Return New Vector2(v.X, v.Y)
    End Function
End Module
