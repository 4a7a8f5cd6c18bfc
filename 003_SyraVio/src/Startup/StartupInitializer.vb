Namespace Startup
    Friend NotInheritable Class StartupInitializer
        ''' <summary>
        ''' The private constructor and NotInheritable mean outside code cannot create or subclass
        ''' this class.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the program's state (AppState) and checks the local licence file; unlicensed, it
        ''' opens the activation dialog, and the program ends when that closes.
        ''' </summary>
        <STAThread>
        Shared Sub Main()
            Application.EnableVisualStyles()
            If Not Globals.AppState.LicenseManager.LocalLicenseRead() Then Application.Run(New SyraVio.dlgUsbLicenseRequest())
        End Sub
    End Class
End Namespace
