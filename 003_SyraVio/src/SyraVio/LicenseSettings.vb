' Holds license-form, server, proxy, borrow-time, language and message-list settings as public
' members with no logic or validation. Until assigned, numeric fields are 0, Booleans False,
' LicenseBoxSize a 0 by 0 Size and BorrowDate the default Date. The strings and both
' StringCollection properties start as Nothing, so readers must handle those starting values.
Namespace SyraVio
Public Class LicenseSettings
    Public AutoLicense As Boolean
    Public PreviousLicenseSetting As Int32

    'LicenseForm Size
    Public LicenseBoxSize As Size

    'Solrara Server Settings
    Public SolraraServerPort As Int32
    Public SolraraServerAddress As String
    Public SolraraServerAuto As Boolean
    Public SolraraServerLicNumber As Int32
    Public SolraraServerPassword As String

    'Proxy Settings
    Public Port As String
    Public Proxy As String
    Public User As String
    Public Domain As String
    Public Password As String
    Public UserAgent As String
    Public UseNetworkCredentials As Boolean
    Public UseUserAgent As Boolean

    'Time Borrow Settings
    Public BorrowDate As Date
    Public checktime As String
    Public timer1 As Int32

    'General Information
    Public languageUser As Int32
    Public ProductCode As Int32

    'News Message Form Settings
    Public Property MessageIDRead As Collections.Specialized.StringCollection
    Public Property MessageIDDeleted As Collections.Specialized.StringCollection
End Class
End Namespace
