Imports SharpDX

Namespace SortCustom
    ''' <summary>
    ''' Orders files newest first by LastWriteTime. Neither entry may be Nothing, because
    ''' LastWriteTime is read from both.
    ''' </summary>
    Public Class SystemInfoByDate
        Implements IComparer(Of System.IO.FileSystemInfo)

        Public Function Compare(ByVal x As System.IO.FileSystemInfo, ByVal y As System.IO.FileSystemInfo) As Integer Implements IComparer(Of System.IO.FileSystemInfo).Compare

            ' y is passed first so the later write time sorts ahead. Swapping the arguments gives
            ' oldest first.
            Return Date.Compare(y.LastWriteTime, x.LastWriteTime)

        End Function

    End Class

    ''' <summary>
    ''' Orders by X, then Y, then Z, then W, all ascending. A later field only counts when every
    ''' earlier one is equal.
    ''' </summary>
    Public Class SortPoint4F_FullHiLow
        Implements IComparer(Of Point4F)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As Point4F, ByVal y As Point4F) As Integer Implements IComparer(Of Point4F).Compare
            Dim a As Point4F
            Dim b As Point4F

            a = x 'first object
            b = y  ''second object
            If a.X > b.X Then
                Return 1
            ElseIf a.X = b.X Then
                If a.Y > b.Y Then
                    Return 1
                ElseIf a.Y = b.Y Then
                    If a.Z > b.Z Then
                        Return 1
                    ElseIf a.Z = b.Z Then
                        If a.W > b.W Then
                            Return 1
                        ElseIf a.W = b.W Then
                            Return 0
                        Else
                            Return -1
                        End If
                    Else
                        Return -1
                    End If
                Else
                    Return -1
                End If
            Else
                Return -1
            End If
        End Function

    End Class
    ''' <summary>
    ''' Uses the same scheme as SortPoint4F_FullHiLow with the priority reversed: W first, then Z, Y
    ''' and X, all ascending.
    ''' </summary>
    Public Class SortPoint4F
        Implements IComparer(Of Point4F)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As Point4F, ByVal y As Point4F) As Integer Implements IComparer(Of Point4F).Compare
            Dim a As Point4F
            Dim b As Point4F

            a = x 'first object
            b = y  ''second object
            If a.W > b.W Then
                Return 1
            ElseIf a.W = b.W Then
                If a.Z > b.Z Then
                    Return 1
                ElseIf a.Z = b.Z Then
                    If a.Y > b.Y Then
                        Return 1
                    ElseIf a.Y = b.Y Then
                        If a.X > b.X Then
                            Return 1
                        ElseIf a.X = b.X Then
                            Return 0
                        Else
                            Return -1
                        End If
                    Else
                        Return -1
                    End If
                Else
                    Return -1
                End If
            Else
                Return -1
            End If
        End Function

    End Class

    ''' <summary>
    ''' This class does not implement IComparer, so it cannot be given to Sort as a comparer object.
    ''' Only its Compare method can be used, for example through AddressOf as a Comparison(Of
    ''' Vector3).
    ''' </summary>
    Public Class SortVector3LoHi

        ' Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As Vector3, ByVal y As Vector3) As Integer

            Dim a As Vector3
            Dim b As Vector3

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            With a
                ' Puts the lowest Z first. X and Y are ignored, so points at the same Z compare as
                ' equal.
                Return .Z.CompareTo(b.Z)
            End With

        End Function

    End Class

    ''' <summary>
    ''' Like SortVector3LoHi, this is not an IComparer. Its Compare puts the largest X first.
    ''' </summary>
    Public Class SortVector3ByX
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As Vector3, ByVal y As Vector3) As Integer
            Dim a As Vector3
            Dim b As Vector3

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            With a
                ' b is the receiver of CompareTo, which is what makes this order descending.
                Return b.X.CompareTo(.X)
            End With
        End Function
    End Class

    ''' <summary>
    ''' Puts the largest Z first.
    ''' </summary>
    Public Class SortVectorDBL2
        Implements IComparer(Of vectordbl2)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As vectordbl2, ByVal y As vectordbl2) As Integer Implements IComparer(Of vectordbl2).Compare
            Dim a As vectordbl2
            Dim b As vectordbl2

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            With a
                If .Z > b.Z Then
                    Return -1
                ElseIf .Z = b.Z Then
                    Return 0
                Else
                    Return 1
                End If
            End With

        End Function

    End Class

    ''' <summary>
    ''' Puts the smallest X first: x goes ahead of y whenever y.X is greater than x.X.
    ''' </summary>
    Public Class SortVectorDBL3_References
        Implements IComparer(Of vectordbl3)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As vectordbl3, ByVal y As vectordbl3) As Integer Implements IComparer(Of vectordbl3).Compare
            Dim a As vectordbl3
            Dim b As vectordbl3

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            With a
                If b.X > .X Then  ''this is sorting x,y.x.
                    Return -1
                ElseIf b.X = .X Then
                    Return 0
                Else
                    Return 1
                End If
            End With

        End Function

    End Class

    ''' <summary>
    ''' Orders by Y, then X, both ascending. With screen coordinates, where Y grows downward, this
    ''' reads rows top to bottom and each row left to right.
    ''' </summary>
    Public Class SortPoints
        Implements IComparer(Of System.Drawing.Point)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As System.Drawing.Point, ByVal y As System.Drawing.Point) As Integer Implements IComparer(Of System.Drawing.Point).Compare
            Dim a As System.Drawing.Point
            Dim b As System.Drawing.Point

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            If a.Y > b.Y Then
                Return 1
            ElseIf a.Y = b.Y Then
                If a.X > b.X Then
                    Return 1
                ElseIf a.X = b.X Then
                    Return 0
                Else
                    Return -1
                End If
            Else
                Return -1
            End If
        End Function
    End Class

    ''' <summary>
    ''' Puts the largest X first, because the arguments are compared in reverse.
    ''' </summary>
    Public Class SortPoint2DbyX
        Implements IComparer(Of point2D)


        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As point2D, ByVal y As point2D) As Integer Implements IComparer(Of point2D).Compare
            Dim a As point2D
            Dim b As point2D

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value

            Return b.X.CompareTo(a.X)

        End Function

    End Class

    ''' <summary>
    ''' Puts the largest X first, as SortPoint2DbyX does.
    ''' </summary>
    Public Class SortPoint3DbyX
        Implements IComparer(Of point3F)

        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As point3F, ByVal y As point3F) As Integer Implements IComparer(Of point3F).Compare
            Dim a As point3F
            Dim b As point3F

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value

            Return b.X.CompareTo(a.X)


        End Function

    End Class
    ''' <summary>
    ''' Puts the largest Y first, because b is the receiver of CompareTo.
    ''' </summary>
    Public Class SortPointFDesc
        Implements IComparer(Of System.Drawing.PointF)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As System.Drawing.PointF, ByVal y As System.Drawing.PointF) As Integer Implements IComparer(Of System.Drawing.PointF).Compare
            Dim a As System.Drawing.PointF
            Dim b As System.Drawing.PointF

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            Return b.Y.CompareTo(a.Y)

        End Function

    End Class

    ''' <summary>
    ''' Puts the smallest Y first, the mirror of SortPointFDesc. Single.CompareTo places NaN below
    ''' every number, so a NaN Y sorts first.
    ''' </summary>
    Public Class SortPointFAsc
        Implements IComparer(Of System.Drawing.PointF)
        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As System.Drawing.PointF, ByVal y As System.Drawing.PointF) As Integer Implements IComparer(Of System.Drawing.PointF).Compare
            Dim a As System.Drawing.PointF
            Dim b As System.Drawing.PointF


            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            Return a.Y.CompareTo(b.Y)

        End Function

    End Class

    ''' <summary>
    ''' Puts the nearest first, by ascending Distance.
    ''' </summary>
    Public Class SortFuseIndexbyDistance
        Implements IComparer(Of TypeFuseIndex)


        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As TypeFuseIndex, ByVal y As TypeFuseIndex) As Integer Implements IComparer(Of TypeFuseIndex).Compare
            Dim a As TypeFuseIndex
            Dim b As TypeFuseIndex

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value

            Return a.Distance.CompareTo(b.Distance)

        End Function

    End Class

    ''' <summary>
    ''' Puts the largest X first: x goes after y whenever x.X is less than y.X.
    ''' </summary>
    Public Class SortVector3EWDBL
        Implements IComparer(Of vectordbl3)


        ''Create a class that implements the IComparer Interface
        Public Function Compare(ByVal x As vectordbl3, ByVal y As vectordbl3) As Integer Implements IComparer(Of vectordbl3).Compare
            Dim a As vectordbl3
            Dim b As vectordbl3

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            If a.X < b.X Then
                Return 1
            ElseIf a.X = b.X Then
                Return 0
            Else
                Return -1
            End If

        End Function

    End Class

    ''' <summary>
    ''' Puts the smallest Y first, the same order as SortPointFAsc.
    ''' </summary>
    Public Class PointSortFbyY
        Implements IComparer(Of System.Drawing.PointF)

        Public Function Compare(ByVal x As System.Drawing.PointF, ByVal y As System.Drawing.PointF) As Integer Implements IComparer(Of System.Drawing.PointF).Compare

            Dim a As System.Drawing.PointF
            Dim b As System.Drawing.PointF

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            With a
                Return .Y.CompareTo(b.Y)
            End With

        End Function

    End Class

    ''' <summary>
    ''' Puts the smallest Y first. X is ignored, so points on one row compare as equal.
    ''' </summary>
    Public Class PointSortbyY
        Implements IComparer(Of System.Drawing.Point)

        Public Function Compare(ByVal x As System.Drawing.Point, ByVal y As System.Drawing.Point) As Integer Implements IComparer(Of System.Drawing.Point).Compare

            Dim a As System.Drawing.Point
            Dim b As System.Drawing.Point

            a = x 'first object
            b = y  ''second object
            ''Perform the comparison x,y.value
            With a
                Return .Y.CompareTo(b.Y)
            End With

        End Function
    End Class
End Namespace
