''' <summary>
''' Each helper below is created once, when this module is first used, and the same instance is
''' shared by every caller in the program.
''' </summary>
Module modSJ

    Public cFile As New Spacejock.clsFile
    Public cFilesel As New Spacejock.clsFileSel
    Public cText As New Spacejock.clsText
    Public cSettings As New Spacejock.clsSettings
    Public cCol As New Spacejock.clsCollections
    Public cDateSubs As New Spacejock.clsDateFunctions
    Public cGetDate As New Spacejock.clsGetDate
    Public cLog As New Spacejock.clsLog
    Public cSpecialFolders As New Spacejock.clsSpecialFolders
    Public cSubs As New Spacejock.clsSubs
    Public cDelay As New Spacejock.clsDelay
    Public cWww As New Spacejock.clsWww
    Public cLang As New Spacejock.clsLocalise
    Public App As New Spacejock.clsApp
    Public cProgress As New Spacejock.clsProgress
    Public cHelp As New Spacejock.clsHelp
    Public cHtml As New Spacejock.clsHtml
    Public cEncrypt As New Spacejock.clsEncrypt
    Public cDecrypt As New Spacejock.clsDecrypt
    Public cColours As New Spacejock.clsColours

End Module
