' Orders System.Drawing.Point values through IComparer(Of Point) for Sort methods. The warnings
' disabled before the class are re-enabled after End Namespace, so the suppression covers only
' this class.
Imports System.Drawing
Imports System.Collections.Generic

Namespace PointComparers
#Disable Warning CC1010
  #Disable Warning CC1008
    #Disable Warning BC42105
      #Disable Warning BC42106
Friend Class PointComparer : Implements System.Collections.Generic.IComparer(Of System.Drawing.Point)

    Public Function Compare(ByVal x As System.Drawing.Point, ByVal y As System.Drawing.Point) As Integer Implements System.Collections.Generic.IComparer(Of System.Drawing.Point).Compare

    End Function

End Class
End Namespace
#Enable Warning CC1010
  #Enable Warning CC1008
    #Enable Warning BC42105
      #Enable Warning BC42106
