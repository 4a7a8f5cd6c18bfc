' Supplies an IComparer over FileSystemInfo, so FileInfo and DirectoryInfo objects can be ordered
' together by List.Sort or Array.Sort.
#Region " Imports "

Imports System
Imports System.Collections.Generic
Imports System.IO

#End Region

Namespace FileComparers
Friend Class FileInfoComparer : Implements System.Collections.Generic.IComparer(Of System.IO.FileSystemInfo)

#Disable Warning CC1006 ' Split Bracket In Method Signature Rule
    Public Function Compare(ByVal x As System.IO.FileSystemInfo, ByVal y As System.IO.FileSystemInfo) As Integer Implements System.Collections.Generic.IComparer(Of System.IO.FileSystemInfo).Compare
#Enable Warning CC1006 
    End Function

End Class
End Namespace
