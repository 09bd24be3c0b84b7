' Stand-in for the maker's helper library: an FTP client on the framework's FtpWebRequest.
Imports System.Net

Namespace Lorbeto
    Public Class clsFTP
        Public Event TransferStatus(ByVal Message As String)
        Public Event TransferProgress(ByVal NumBytes As Integer, ByVal TotalBytes As Long)
        Public Event TransferError(ByVal ErrorMessage As String, ByVal Errornum As Integer)

        Public MessageString As String = ""
        Private ReadOnly Log As clsLog
        Private BaseUri As String = ""
        Private Folder As String = ""
        Private Login As NetworkCredential
        Private Binary As Boolean = True

        Public Sub New(ByVal Log As clsLog)
            Me.Log = Log
        End Sub

        ''' <summary>
        ''' The timeout is fixed at 20000 ms and Proxy is always Nothing, so every request in this
        ''' stub goes straight to the server.
        ''' </summary>
        Private Function Request(ByVal Uri As String, ByVal Method As String) As FtpWebRequest
            Dim r As FtpWebRequest = CType(WebRequest.Create(Uri), FtpWebRequest)
            r.Method = Method
            r.Credentials = Login
            r.UseBinary = Binary
            r.Timeout = 20000
            r.Proxy = Nothing
            Return r
        End Function

        ' Lists a folder; True when the server accepts it.
        Private Function TryList(ByVal Uri As String) As Boolean
            Try
                Using resp As WebResponse = Request(Uri, WebRequestMethods.Ftp.ListDirectory).GetResponse()
                End Using
                Return True
            Catch ex As Exception
                MessageString = ex.Message
                Log.AddAction("FTP: " & ex.Message)
                Return False
            End Try
        End Function

        ' True when the server accepts the login.
        Public Function OpenConnection(ByVal Server As String, ByVal Port As String, ByVal LoginName As String, ByVal Password As String, ByVal UseProxy As Boolean) As Boolean
            Login = New NetworkCredential(LoginName, Password)
            BaseUri = "ftp://" & Server & ":" & Port & "/"
            Folder = BaseUri
            Return TryList(BaseUri)
        End Function

        ' True when the folder exists on the server; it becomes the target.
        Public Function SetFTPDirectory(ByVal RemotePath As String) As Boolean
            Dim Uri As String = BaseUri & RemotePath.Trim("/"c)
            If Not Uri.EndsWith("/") Then Uri &= "/"
            If Not TryList(Uri) Then Return False
            Folder = Uri
            Return True
        End Function

        Public Sub SetTransferASCII()
            Binary = False
        End Sub

        Public Sub SetTransferBinary()
            Binary = True
        End Sub

        ' Stores the file in the target folder under its own name.
        Public Sub UploadFile(ByVal LocalFile As String)
            Try
                Dim Name As String = Path.GetFileName(LocalFile)
                RaiseEvent TransferStatus("Uploading " & Name)
                Dim Data As Byte() = File.ReadAllBytes(LocalFile)
                Dim r As FtpWebRequest = Request(Folder & Uri.EscapeDataString(Name), WebRequestMethods.Ftp.UploadFile)
                r.ContentLength = Data.Length
                Using s As Stream = r.GetRequestStream()
                    Dim Sent As Integer = 0
                    Do
                        Dim n As Integer = Math.Min(8192, Data.Length - Sent)
                        s.Write(Data, Sent, n)
                        Sent += n
                        RaiseEvent TransferProgress(Sent, Data.Length)
                    Loop While Sent < Data.Length
                End Using
                Using resp As FtpWebResponse = CType(r.GetResponse(), FtpWebResponse)
                    RaiseEvent TransferStatus(resp.StatusDescription.Trim)
                End Using
            Catch ex As WebException When TypeOf ex.Response Is FtpWebResponse
                Fail(ex.Message, CInt(CType(ex.Response, FtpWebResponse).StatusCode))
            Catch ex As Exception
                Fail(ex.Message, 1)
            End Try
        End Sub

        Private Sub Fail(ByVal Message As String, ByVal Number As Integer)
            MessageString = Message
            RaiseEvent TransferError(Message, Number)
        End Sub

        ''' <summary>
        ''' This only clears the stored addresses and makes no network call, because this stub keeps
        ''' no open connection.
        ''' </summary>
        Public Sub CloseConnection()
            BaseUri = ""
            Folder = ""
        End Sub
    End Class
End Namespace
