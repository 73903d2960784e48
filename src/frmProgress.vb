' Uploads one local file to a Google Docs folder and shows its progress on this form. Load arms a
' 1.5-second timer, and its tick calls UploadFile once with the file in fiToUpload and the
' credentials and folder ID in oGDocUpload. UploadFile starts an asynchronous resumable upload and
' returns at once. The uploader then reports back through the progress and completion handlers,
' which update the progress bar, labels and buttons. Both properties must be set before the form
' loads, because StartUpload reads them with no null check.
Imports Google.GData.Client.ResumableUpload
Imports Google.GData.Client
Imports System.IO
Imports Google.Documents
Public Class frmProgress

    ''' <summary>
    ''' Set by the caller before the form is shown; it supplies the upload path, MIME type and
    ''' title, and its Length is the total used in the progress text.
    ''' </summary>
    Private _fiToUpload As FileInfo = Nothing

    Public Property fiToUpload() As FileInfo
        Get
            Return _fiToUpload
        End Get
        Set(ByVal value As FileInfo)
            _fiToUpload = value
        End Set
    End Property


    ''' <summary>
    ''' Supplies the credentials and target folder ID for the upload.
    ''' </summary>
    Dim _oGDocUpload As J2PIGoogleDocs.GDocUpload

    Public Property oGDocUpload() As GDocUpload
        Get
            Return _oGDocUpload
        End Get
        Set(ByVal value As GDocUpload)
            _oGDocUpload = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until UploadFile runs, so a Cancel click before the delayed start does
    ''' nothing.
    ''' </summary>
    Dim _RU As ResumableUploader = Nothing
    Dim _DelayUpload As New Timer

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddHandler _DelayUpload.Tick, AddressOf StartUpload
        ' The 1500 ms delay lets the form appear before the upload begins.
        _DelayUpload.Interval = 1500
        _DelayUpload.Start()
    End Sub

    Private Sub StartUpload()

        ' Stopping the timer first makes this tick fire only once, so only one upload starts per
        ' load.
        _DelayUpload.Stop()

        UploadFile(fiToUpload.FullName, Application_Library.GetMIMEType(fiToUpload), fiToUpload.Name, oGDocUpload.DirectoryID, oGDocUpload)
    End Sub

    Dim CredValid As Boolean = False

    Public Sub UploadFile(ByVal FilePath As String, ByVal ContentType As String, ByVal Title As String, ByVal Folder As String, ByVal oGDocUpload As GDocUpload)

        Dim iChunkSize As Integer = 1
        ' Builds a ClientLogin authenticator from the stored username and password; the
        ' credentials are first checked when the upload session is requested.
        Dim authenticator = New ClientLoginAuthenticator("J2PIGDocUpload", ServiceNames.Documents, oGDocUpload.Username, oGDocUpload.Password)

        _RU = New ResumableUploader(iChunkSize)
        AddHandler _RU.AsyncOperationCompleted, AddressOf ru_AsyncOperationCompleted
        AddHandler _RU.AsyncOperationProgress, AddressOf AsyncOperationProgress

        Dim entry As New Document()
        entry.Title = Title
        entry.MediaSource = New MediaFileSource(FilePath, ContentType)
        Dim uri As Uri
        ' An empty folder ID sends the file to the account's root feed; otherwise the URI targets
        ' that folder's contents.
        If String.IsNullOrEmpty(Folder) Then
            uri = New Uri("https://docs.google.com/feeds/upload/create-session/default/private/full/")
        Else
            uri =
                New Uri("https://docs.google.com/feeds/upload/create-session/default/private/full/folder%3A" + Folder +
                        "/contents")
        End If

        Dim link As New AtomLink(uri.AbsoluteUri)
        ' The create-media relation marks this link as the URI where the uploader opens its
        ' resumable session.
        link.Rel = ResumableUploader.CreateMediaRelation
        entry.DocumentEntry.Links.Add(link)
        ' Returns immediately; results come back through the two handlers attached above.
        _RU.InsertAsync(authenticator, entry.DocumentEntry, New Object)
        lblUploadDescription.Text = "Initializing Upload"
    End Sub

    Public Sub ru_AsyncOperationCompleted(ByVal sender As Object, ByVal e As AsyncOperationCompletedEventArgs)

        Dim ex As Exception = e.Error

        Dim sMessage As String = ""
        If e.Cancelled Then
            sMessage = "Upload Cancelled!"
        Else
            ' Only a finished upload, successful or failed, swaps Cancel for Done and resets the
            ' bar; a cancelled one keeps the Cancel button.
            sMessage = If(ex Is Nothing, "Upload Complete!", "Upload Failed! " & ex.Message)
            btnCancel.Visible = False
            btnDone.Visible = True

            pbUpload.Value = 0
            lblPercent.Text = "0 %"
        End If

        lblUploadDescription.Text = sMessage

    End Sub

    Public Sub AsyncOperationProgress(ByVal sender As Object, ByVal e As AsyncOperationProgressEventArgs)


        If CredValid = False Then
            lblUploadDescription.Text = "Credentials Validated"
        End If

        ' Converts bytes to kilobytes, e.g. Position 2,048,000 gives 2000.
        Dim dDataTransfered = (e.Position / 1024)
        Dim dFileSize = (fiToUpload.Length / 1024)
        ' The "0,000" format always shows at least four digits with a group separator, so 2000
        ' shows as "2,000" and 512 as "0,512".
        Dim sDataTransfered As String = dDataTransfered.ToString("0,000")
        Dim sFileSize As String = dFileSize.ToString

        lblUploadDescription.Text = sDataTransfered & "/" & sFileSize

        ' If the label already reads 99 % and a report then gives 0 percent, the handler shows 100
        ' % and skips the normal update, so the bar does not drop back to zero.
        If lblPercent.Text = "99 %" Then
            If e.ProgressPercentage = 0 Then
                pbUpload.Value = 100
                lblPercent.Text = 100.ToString & " %"
                Exit Sub
            End If
        End If

        pbUpload.Value = e.ProgressPercentage
        lblPercent.Text = e.ProgressPercentage.ToString & " %"
    End Sub

    Private Sub btnCancelUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If _RU Is Nothing Then
            'no need to cancel
        Else
            _RU.CancelAsync(New Object)
        End If
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        ' Only hides the form, so its controls and state stay available to the caller.
        Me.Hide()

    End Sub
End Class
