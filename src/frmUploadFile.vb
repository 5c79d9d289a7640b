' A form that copies report files queued in the MstUploadReport table to an FTP folder.
' UploadReport reads the pending rows through ConFtpUpload. For each row it asks the server for
' the file's size to see whether a copy is already there, deletes that copy, and uploads the local
' file. Without messages the upload reads the whole file into memory; with messages it streams the
' file and shows the result. It then checks the server again and marks the row uploaded only if
' the file is now found there.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Public Class frmUploadFile

    Private Sub frmUploadFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub frmUploadFile_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

    Private Sub fUploadfile(ByVal _FileName As String, ByVal _FullFileName As String, ByVal _UploadPath As String, ByVal _FTPUser As String, ByVal _FTPPass As String)

        Dim _FTPRequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(_UploadPath & _FileName), FtpWebRequest)
        _FTPRequest.Credentials = New NetworkCredential(_FTPUser, _FTPPass)
        _FTPRequest.Method = WebRequestMethods.Ftp.UploadFile
        _FTPRequest.Proxy = Nothing
        Dim _FileContents() As Byte = System.IO.File.ReadAllBytes(_FullFileName)
        ' Closing the request stream at End Using ends the transfer. Any read, connect or write
        ' error goes up to the caller.
        Using _Run As Stream = _FTPRequest.GetRequestStream
            _Run.Write(_FileContents, 0, _FileContents.Length)
        End Using
    End Sub

    Private Function fCheckfile(ByVal _FileName As String, ByVal _FullFileName As String, ByVal _UploadPath As String, ByVal _FTPUser As String, ByVal _FTPPass As String) As Boolean

        Dim _FTPRequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(_UploadPath & _FileName), FtpWebRequest)
        _FTPRequest.Credentials = New NetworkCredential(_FTPUser, _FTPPass)
        ' A size request is used here only as an existence probe. It succeeds if the server has
        ' the file.
        _FTPRequest.Method = WebRequestMethods.Ftp.GetFileSize
        _FTPRequest.Proxy = Nothing
        Try
            Dim _FTPResponse As FtpWebResponse = DirectCast(_FTPRequest.GetResponse, FtpWebResponse)
            _FTPResponse.Close()
        Catch e As WebException
            ' Only a WebException counts as "not found". Any other exception goes up to the
            ' caller.
            Return False
        End Try
        Return True
    End Function

    Private Sub fDeletefile(ByVal _FileName As String, ByVal _FullFileName As String, ByVal _UploadPath As String, ByVal _FTPUser As String, ByVal _FTPPass As String)

        ' All errors are swallowed, so a failed delete leaves the upload to overwrite or fail on
        ' its own.
        Try
            Dim _FTPRequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(_UploadPath & _FileName), FtpWebRequest)
            _FTPRequest.Proxy = Nothing
            _FTPRequest.Method = WebRequestMethods.Ftp.DeleteFile
            _FTPRequest.Credentials = New NetworkCredential(_FTPUser, _FTPPass)
            Dim _FTPResponse As FtpWebResponse = DirectCast(_FTPRequest.GetResponse, FtpWebResponse)
            _FTPResponse.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub UploadFile(ByVal _FileName As String, ByVal _UploadPath As String, ByVal _FTPUser As String, ByVal _FTPPass As String)

        Dim _File As New FileInfo(_FileName)
        Dim _FileContents As FileStream
        ' Unlike fUploadfile, this takes the full target URI, and _FileName is the local path.
        Dim _FTPRequest As FtpWebRequest = FtpWebRequest.Create(New Uri(_UploadPath))
        _FTPRequest.Credentials = New NetworkCredential(_FTPUser, _FTPPass)
        _FTPRequest.KeepAlive = False
        ' The timeout is 20000 ms, which is 20 seconds.
        _FTPRequest.Timeout = 20000
        _FTPRequest.Method = WebRequestMethods.Ftp.UploadFile
        _FTPRequest.UseBinary = True
        _FTPRequest.ContentLength = _File.Length
        ' The file is copied in 2048-byte chunks. A 5000-byte file is read as 2048, 2048 and 904
        ' bytes, and the next read of 0 ends the loop.
        Dim _BufferSize As Integer = 2048
        Dim _Content(_BufferSize - 1) As Byte
        Dim _DataRead As Integer
        _FileContents = _File.OpenRead
        Dim _Run As Stream = Nothing
        Try
            _Run = _FTPRequest.GetRequestStream
            _DataRead = _FileContents.Read(_Content, 0, _BufferSize)
            Do While _DataRead <> 0
                _Run.Write(_Content, 0, _DataRead)
                _DataRead = _FileContents.Read(_Content, 0, _BufferSize)
            Loop
            _Run.Close()
            _Run.Dispose()
            _FileContents.Close()
            _FileContents.Dispose()
            MsgBox("File Uploaded")
        Catch ex As Exception
            ' Errors inside the Try are shown and not rethrown, so the caller's Catch does not see
            ' them. Errors from OpenRead or building the request happen before the Try and do
            ' reach the caller.
            MessageBox.Show(ex.Message, "Upload Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            _FileContents.Dispose()
            If _Run IsNot Nothing Then
                Try
                    _Run.Dispose()
                Catch ex2 As Exception
                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sends each report the patient report queued in MstUploadReport (UploadStatus 'P') to the
    ''' folder named by the TestReport settings UploadPath (an ftp:// address ending in "/"),
    ''' UploadUser and UploadPassword, replacing a copy already there, and marks it 'U' with the
    ''' time. A report that fails stays pending for the next tick. With UploadMessage "Y" each
    ''' upload ends with its message.
    ''' </summary>
    Public Sub UploadReport()
        Dim UploadPath As String = Get_Setting("TestReport", "UploadPath", "", 1, 0, 0, 0, 0)
        Dim FTPUser As String = Get_Setting("TestReport", "UploadUser", "", 1, 0, 0, 0, 0)
        Dim FTPPass As String = Get_Setting("TestReport", "UploadPassword", "", 1, 0, 0, 0, 0)
        Dim ShowMessage As Boolean = Get_Setting("TestReport", "UploadMessage", "", 1, 0, 0, 0, 0) = "Y"
        ' With no path set, the method returns before touching the database.
        If UploadPath = "" Then Exit Sub
        ' The upload has its own connection, so a form's open reader on cn is left alone.
        Dim Pending As New DataTable
        Dim UpAdp = factory.CreateDataAdapter()
        UpAdp.SelectCommand = ConFtpUpload.CreateCommand()
        UpAdp.SelectCommand.CommandText = "Select PatientId,ReportFileName,HtmlFileName From MstUploadReport Where UploadStatus='P'"
        ' Fill opens ConFtpUpload if needed and leaves it as it was, which is why the update later
        ' opens it itself.
        UpAdp.Fill(Pending)
        For Each Row As DataRow In Pending.Rows
            ' HtmlFileName is the name used on the server, and ReportFileName is the local file's
            ' full path.
            Dim FileName As String = Row("HtmlFileName").ToString, FullFileName As String = Row("ReportFileName").ToString
            Try
                ' Any existing remote copy is removed before the upload.
                If fCheckfile(FileName, FullFileName, UploadPath, FTPUser, FTPPass) Then fDeletefile(FileName, FullFileName, UploadPath, FTPUser, FTPPass)
                If ShowMessage Then
                    UploadFile(FullFileName, UploadPath & FileName, FTPUser, FTPPass)
                Else
                    fUploadfile(FileName, FullFileName, UploadPath, FTPUser, FTPPass)
                End If
            Catch ex As Exception
                ' A row that failed stays 'P', and the status check below is skipped.
                Continue For
            End Try
            ' The row's status rests on this second probe, which only shows that the file exists,
            ' not that it is complete.
            If fCheckfile(FileName, FullFileName, UploadPath, FTPUser, FTPPass) Then
                Dim UpCmd As Object = ConFtpUpload.CreateCommand()
                ' The update matches on PatientId alone, so every row of that patient is set to
                ' 'U', whatever its status.
                UpCmd.CommandText = "Update MstUploadReport Set UploadStatus='U',UploadDateTime=Now() Where PatientId=@PatientId"
                UpCmd.Parameters.AddWithValue("@PatientId", Row("PatientId"))
                If ConFtpUpload.State = ConnectionState.Closed Then ConFtpUpload.Open()
                UpCmd.ExecuteNonQuery()
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

End Class
