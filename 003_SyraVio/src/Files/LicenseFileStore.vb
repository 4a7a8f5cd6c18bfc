Namespace Files
Class LicenseFileStore
        Private _directory As String
        Private _fileName As String
        ''' <summary>
        ''' Resolved once, when the class's shared fields initialize. CommonApplicationData is the
        ''' machine-wide folder shared by all users.
        ''' </summary>
        Private Shared ReadOnly CommonAppDataFolder As String = _
      System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)

        ''' <summary>
        ''' Both constructors ignore their arguments, so _directory and _fileName stay Nothing.
        ''' </summary>
        Public Sub New(ByVal directory As String,
                       ByVal filename As String)

        End Sub

        ''' <summary>
        ''' Sets the directory with the apparent protocol used ie  "[AppData]\LogFiles". 
        ''' Using this command means the application process information cannot 
        ''' be written inadvertently to protected system folders   
        ''' </summary>
        ''' <param name="directory">Protocol directory [AppData]\LogFiles: UserLocalAppData]\Logs: UserAppData"\Logs\</param>
        ''' <param name="filename">starts with [ProductName]\ if using a library protocol or [ProcessName]_Log.txt if not using a protocol</param>
        Public Sub New(ByVal directory As String,
                       ByVal filename As String,
                       ByVal apply As Boolean)

        End Sub


        ''' <summary>
        ''' Returns Nothing. File APIs given this result throw ArgumentNullException, so check it
        ''' before use.
        ''' </summary>
        Public Function GetFilePath() As String
            Return Nothing
        End Function

        Public Function GetFileName() As String
            Return Nothing
        End Function

        Private Sub ApplyProtocol(ByVal value As Boolean)


        End Sub

        Public Overrides Function ToString() As String
            Return Nothing
        End Function
    End Class
End Namespace
