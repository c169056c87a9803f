' Uploads one local file to a web server with an HTTP PUT and returns "  done" on success or
' "Failed" otherwise. The request stream is opened first, the file is then copied into it in 1 KB
' blocks, and the server's reply is read only after that stream is closed. Failures are shown in
' message boxes rather than thrown, except errors on the local file.
Option Explicit
Module modUpload

    ''' <summary>
    ''' Trailing slashes are trimmed from the base URL before one slash and mDestination are
    ''' appended, so a base ending in "/" or "//" with destination "a.txt" ends in "/a.txt" either
    ''' way.
    ''' </summary>
    Function UploadFile(ByVal mUrl As String, ByVal mFile As String, ByRef mDestination As String) As String
        Dim mReturn As String = "Failed"

        ' This throws if the file is missing, before any connection is made, and the size is
        ' compared with the bytes sent at the end.
        Dim mFileSize As Long = New System.IO.FileInfo(mFile).Length

        'The URL we are going to upload to
        mUrl = mUrl.TrimEnd("/"c) & "/" & mDestination
        Dim mRequest As System.Net.HttpWebRequest =
         DirectCast(System.Net.WebRequest.Create(mUrl), System.Net.HttpWebRequest)

        'This tells the script that we are going to "PUT" files, not "GET" them
        mRequest.Credentials = New System.Net.NetworkCredential("<USERNAME>", "<PASSWORD>")
        mRequest.Method = "PUT"
        mRequest.ContentLength = mFileSize
        mRequest.SendChunked = True
        mRequest.Headers.Add("Translate: f")

        mRequest.AllowWriteStreamBuffering = True
        Dim mReqStream As System.IO.Stream = Nothing

        Try
            mReqStream = mRequest.GetRequestStream()
        Catch ex As System.Exception
            MessageBox.
             Show("An error occurred while attempting to connect to the remote server." &
              "  The following error occurred while attempting to connect:" & vbCrLf & vbCrLf & ex.Message)
            Return mReturn
        End Try


        Dim mFileStream As New System.IO.FileStream(mFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        Dim mBufferSize As Integer = 1024
        Dim mBuffer As Byte() = New Byte(mBufferSize - 1) {}

        Dim mReadLen As Integer = 0
        Dim mTotalBytesRead As Long = 0

        ' A 2500-byte file is sent as 1024, 1024 and 452 bytes, and the next read returns 0, which
        ' ends the loop.
        Do
            mReadLen = mFileStream.Read(mBuffer, 0, mBuffer.Length)
            If mReadLen > 0 Then
                mTotalBytesRead += mReadLen
                mReqStream.Write(mBuffer, 0, mReadLen)
            End If
        Loop While mReadLen > 0

        ' The body is only complete once this stream is closed, so this must happen before
        ' GetResponse.
        mReqStream.Close()
        mReqStream.Dispose()
        mReqStream = Nothing
        mFileStream.Close()
        mFileStream.Dispose()
        mFileStream = Nothing

        Dim mResponse As System.Net.HttpWebResponse = Nothing
        Try
            ' Error statuses raise an exception here, which the Catch below reports while the
            ' result stays "Failed".
            mResponse = DirectCast(mRequest.GetResponse(), System.Net.HttpWebResponse)
            Dim mResponseCode As System.Net.HttpStatusCode = mResponse.StatusCode
            mResponse.Close()
            mResponse = Nothing

            ' Success needs every byte read and a 201 Created reply, or the 200 or 204 that a server
            ' gives when it overwrites a file.
            If mTotalBytesRead = mFileSize AndAlso (mResponseCode = System.Net.HttpStatusCode.Created OrElse
                mResponseCode = System.Net.HttpStatusCode.OK OrElse mResponseCode = System.Net.HttpStatusCode.NoContent) Then
                mReturn = "  done"
            Else
                MessageBox.Show("The file did not upload successfully.", "Upload failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As System.Exception
            MessageBox.
             Show("An error occurred while attempting to Upload the file.  " &
              "The specific error message is:  " & vbCrLf & vbCrLf &
                   ex.Message)
        End Try

        Return mReturn

    End Function


End Module
