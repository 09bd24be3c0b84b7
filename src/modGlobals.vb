' Holds application-wide state shared across forms: cGen (which the global-variable editor reads
' and saves through), project settings, paths, a cache, editor highlight colours and a collection
' of pages being edited.
Imports Lorbeto

Module modGlobals

    Public cGen As New clsGen
    Public cProject As clsSettings, Datapath As String
    Public cPaths As New clsPaths
    Public cVars As New Collection
    Public WebSiteUrl As String, WebPageTitle As String
    Public Cache As New clsCache

    ' Editor Colours
    Public CSSColour As Color = Color.Salmon
    Public IncludeIfColour As Color = Color.Blue
    Public VarColour As Color = Color.Green
    Public IncludeColour As Color = Color.DarkRed
    Public TagColour As Color = Color.Plum

    ' For management of editing pages
    Public colEditing As New Collection
End Module
