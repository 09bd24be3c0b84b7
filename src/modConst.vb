Module modConst

    ''' <summary>
    ''' The project file loaded or being created; empty when no project is loaded.
    ''' </summary>
    Public ProjectFile As String = ""
    Public ProjectLoaded As Boolean
    ''' <summary>
    ''' The application settings file, yGen.ini in the data folder.
    ''' </summary>
    Public SETTINGSFILE As String
End Module
