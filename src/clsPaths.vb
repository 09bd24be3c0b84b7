' Derives the project's folder locations. The base path is the loaded project file's folder, or
' Datapath when no project is loaded. Templates and Includes sit beneath it, with Archives inside
' Includes, and only the template path gets a trailing slash.
Imports Spacejock
Imports SJVars

Public Class clsPaths

    Public Function ProjectPath() As String
        Dim sTmp As String

        If Not ProjectLoaded Then
            sTmp = Datapath
        Else
            sTmp = clsShared.cFile.PathOnly(ProjectFile)
        End If

        Return sTmp
    End Function

    Public Function GetTemplatePath() As String
        GetTemplatePath = clsShared.cFile.AddSlashIfMissing(System.IO.Path.Combine(ProjectPath(), "Templates"))
    End Function

    Public Function GetIncludePath() As String
        GetIncludePath = IO.Path.Combine(ProjectPath(), "Includes")
    End Function

    Public Function GetArchivePath() As String
        GetArchivePath = IO.Path.Combine(GetIncludePath(), "Archives")
    End Function
End Class
