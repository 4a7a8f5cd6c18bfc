Namespace ResourceLoading
    ''' <summary>
    ''' Shared function only; the class holds no state of its own.
    ''' </summary>
    Friend Class ProductCodeTable
        Friend Shared Function GetProductAppCodes() As StringSupport.StringHelper.productAppCode()
        End Function
    End Class
End Namespace
