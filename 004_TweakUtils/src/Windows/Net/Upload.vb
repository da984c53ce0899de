Imports System.IO
Imports System.Net
Imports Downloader

Namespace Windows.Net

    ''' <summary>
    ''' Uploads a file to an FTP server with FtpWebRequest, on the caller's thread, and reports the
    ''' progress after every chunk the way Downloader.FileDownloader does for a download.
    ''' </summary>
    Public Class Upload

        Public Event UploadProgressChanged(sender As Object, e As UploadProgressChangedEventArgs)

        ''' <summary>
        ''' url is the FTP address of the target file. When its path ends with "/" (a folder, or the
        ''' server itself), the local file's name is added. A failed login or transfer throws the
        ''' WebException of FtpWebRequest.
        ''' </summary>
        Public Sub UploadFile(url As String, localFile As String, user As String, password As String)
            Dim Address As New Uri(url)
            If Address.AbsolutePath.EndsWith("/") Then Address = New Uri(Address, Uri.EscapeDataString(Path.GetFileName(localFile)))

            Dim Request As FtpWebRequest = CType(WebRequest.Create(Address), FtpWebRequest)
            Request.Method = WebRequestMethods.Ftp.UploadFile
            Request.Credentials = New NetworkCredential(user, password)

            Dim Buffer(4095) As Byte
            Dim BytesRead As Integer
            Dim BytesUploaded As Long = 0
            Dim StopWatch As New Stopwatch

            Using LocalFileStream As New FileStream(localFile, FileMode.Open, FileAccess.Read)
                Request.ContentLength = LocalFileStream.Length
                Using RequestStream As Stream = Request.GetRequestStream()
                    StopWatch.Start()
                    Do
                        BytesRead = LocalFileStream.Read(Buffer, 0, Buffer.Length)
                        If BytesRead = 0 Then Exit Do
                        RequestStream.Write(Buffer, 0, BytesRead)
                        BytesUploaded += BytesRead
                        RaiseEvent UploadProgressChanged(Me, New UploadProgressChangedEventArgs(BytesUploaded, LocalFileStream.Length, StopWatch.ElapsedMilliseconds))
                    Loop
                End Using
            End Using

            ' The server's answer to the transfer; an error status throws here.
            Using Response As FtpWebResponse = CType(Request.GetResponse(), FtpWebResponse)
            End Using
        End Sub

    End Class

End Namespace
