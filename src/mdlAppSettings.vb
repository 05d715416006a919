''' <summary>
''' Holds fixed application values: trial length in days, full-screen flag, display name, version,
''' registry name, registration code and purchase link.
''' </summary>
Module mdlAppSettings
    Public Const TrialDays As Integer = 7
    Public Const FullScreen = True
    Public Const ApplicationName = "Learn To Tell The Time"
    Public Const VersionNum = "1.1"
    Public Const RegName = "TellTime"
    Public Const RegCode = "REG_CODE_PLACEHOLDER"
    Public Const PurchaseURL As String = "https://store.example/instant/tellthetime"
End Module
