' Stand-in for the maker's helper library: the shared helper instances every part of the program uses.
Imports Lorbeto

Namespace SJVars
    Public Class clsShared
        Public Shared cLog As New clsLog
        Public Shared cFile As New clsFile
        Public Shared cHtml As New clsHtml
        Public Shared cText As New clsText
        Public Shared cSettings As New clsSettings(cLog)
        Public Shared cSubs As New clsSubs
        Public Shared cSpecialFolders As New clsSpecialFolders
        Public Shared cCol As New clsCollections
        Public Shared cDateSubs As New clsDateFunctions
        Public Shared cWWW As New clsWww
        Public Shared cEncrypt As New clsEncrypt
        Public Shared cDecrypt As New clsDecrypt
        Public Shared cFileSel As New clsFileSel(cLog)
        Public Shared cLang As New clsLocalise
    End Class
End Namespace
