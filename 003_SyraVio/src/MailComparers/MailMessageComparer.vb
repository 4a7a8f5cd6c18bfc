' Supplies an IComparer over SyraVio.TypeMailMessages so collections of those messages can be
' handed to Sort methods.
#Region " Imports "

Imports System.Collections.Generic

#End Region

Namespace MailComparers
Friend Class MailMessageComparer : Implements IComparer(Of SyraVio.TypeMailMessages)

    Public Function Compare(ByVal x As SyraVio.TypeMailMessages, ByVal y As SyraVio.TypeMailMessages) As Integer Implements System.Collections.Generic.IComparer(Of SyraVio.TypeMailMessages).Compare
    End Function

End Class
End Namespace
