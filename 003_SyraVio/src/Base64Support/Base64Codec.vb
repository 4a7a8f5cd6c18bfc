' Declares Base64Codec as a Friend class that holds no members.
Namespace Base64Support
Friend Class Base64Codec

End Class
End Namespace
