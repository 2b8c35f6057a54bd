Imports App.Strings

''' <summary>
''' State shared by the main form, its dialogs and the licence part. The dialogs read the action
''' they are opened for from DefinedAction.
''' </summary>
Friend Module AppState
    Friend CancelOP As Boolean = False
    Friend CancelRequested As Boolean = False
    Friend StopRequested As Boolean = False
    Friend ExitRequested As Boolean = False
    Friend InfoRead As Boolean = False
    Friend LicenseDisabled As Boolean = False
    Friend DefinedAction As String = StringTable.GetString31()
    Friend HomePageUrl As String = StringTable.GetString31()

    ' Licence part: server host (aik), API key header (aij), key length source (aip), registry
    ' key names (aiq, aiv), the machine identity read at start (ajq..ajt) and the stored key (aju).
    Friend aik As String = System.Configuration.ConfigurationManager.AppSettings("LicenseServer")
    Friend aij As String = StringTable.GetString31()
    Friend aip As String = StringTable.GetString31()
    Friend aiq As String = StringTable.GetString31()
    Friend aiv As String = StringTable.GetString31()
    Friend ajq As String = StringTable.GetString31()
    Friend ajr As String = StringTable.GetString31()
    Friend ajs As String = StringTable.GetString31()
    Friend ajt As String = StringTable.GetString31()
    Friend aju As String = StringTable.GetString31()
End Module
