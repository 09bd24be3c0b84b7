' Stand-in for the maker's helper library: checks the update server for a newer version.
Imports System.Net

Namespace Lorbeto
    Public Class frmUpdater
        Public Event NewVersionAvailable(ByVal VersionString As String)
        Public Event Status(ByVal Message As String)
        Public Event InstallFile(ByVal SaveToFolder As String, ByVal UpdateFilename As String)
        Public Event Finished()

        Private ReadOnly Settings As clsSettings
        Private ReadOnly Log As clsLog

        Public Sub New(ByVal Settings As clsSettings, ByVal Log As clsLog, ByVal Flag As Boolean)
            Me.Settings = Settings
            Me.Log = Log
        End Sub

        Public ReadOnly Property NoAutoCheck As Boolean
            Get
                Return CBool(Settings.sGet("NoAutoCheck", False))
            End Get
        End Property

        ' True when no check was made in the last seven days.
        Public ReadOnly Property DoCheckNow As Boolean
            Get
                Dim Last As Date
                If Not Date.TryParse(Settings.sGet("LastUpdateCheck", ""), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Last) Then Return True
                Return (Now - Last).TotalDays >= 7
            End Get
        End Property

        Public Sub CheckForUpdate(ByVal SuppressForm As Boolean, ByVal VersionAddress As String, ByVal DetailsAddress As String, ByVal UpdaterFilename As String, ByVal SaveFolder As String, ByVal CurrentVersion As String, ByVal ProductName As String)
            Dim Message As String = ""
            Try
                Using Web As New WebClient
                    Web.Proxy = Nothing
                    Dim Remote As String = Web.DownloadString(VersionAddress).Trim
                    If New Version(Remote) > New Version(CurrentVersion) Then
                        RaiseEvent NewVersionAvailable(Remote)
                        If Not SuppressForm Then
                            Dim Details As String = Web.DownloadString(DetailsAddress)
                            If MsgBox(ProductName & " " & Remote & " is available." & vbCrLf & vbCrLf & Details & vbCrLf & vbCrLf & "Download it now?", MsgBoxStyle.YesNo, ProductName) = MsgBoxResult.Yes Then
                                Dim Address As String = VersionAddress.Substring(0, VersionAddress.LastIndexOf("/"c) + 1) & UpdaterFilename
                                Web.DownloadFile(Address, Path.Combine(SaveFolder, UpdaterFilename))
                                RaiseEvent InstallFile(SaveFolder, UpdaterFilename)
                            End If
                        End If
                    Else
                        Message = ProductName & " " & CurrentVersion & " is up to date."
                    End If
                End Using
            Catch ex As Exception
                Message = "Could not check for updates: " & ex.Message
                Log.AddAction(Message)
            End Try
            If Message <> "" Then
                RaiseEvent Status(Message)
                If Not SuppressForm Then MsgBox(Message, MsgBoxStyle.Information, ProductName)
            End If
            Settings.sSet("LastUpdateCheck", Now.ToString("s"))
            RaiseEvent Finished()
        End Sub
    End Class
End Namespace
