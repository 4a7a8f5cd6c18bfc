Namespace Startup
    Friend NotInheritable Class StartupInitializer
        ''' <summary>
        ''' The private constructor and NotInheritable mean outside code cannot create or subclass
        ''' this class.
        ''' </summary>
        Private Sub New()
        End Sub
    End Class
End Namespace
