Namespace Globals
    ''' <summary>
    ''' These three classes carry no members, so they hold no state.
    ''' </summary>
    Class EventRaiser
    End Class

    Class LanguageCode
    End Class

    Class InstallerInfo
    End Class
End Namespace
