' Stand-in for the resumable upload of Google's GData .NET client library
' (Google.GData.Client.ResumableUpload): copies the entry's file, chunk by chunk, into the folder of
' GDOCS_STUB_ROOT that its create-media link names (see DocsFolder.vb).
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports Google.GData.Client
Imports Google.GData.Documents

Namespace Google.GData.Client.ResumableUpload

    Public Class ResumableUploader
        Public Const CreateMediaRelation As String = "http://schemas.google.com/g/2005#resumable-create-media"
        ' The time one chunk takes to cross the network, so that an upload can be watched and cancelled.
        Private Const ChunkMilliseconds As Integer = 300

        Public Event AsyncOperationProgress As AsyncOperationProgressEventHandler
        Public Event AsyncOperationCompleted As AsyncOperationCompletedEventHandler

        Private ReadOnly _ChunkSize As Integer
        Private WithEvents _Worker As BackgroundWorker

        Public Sub New(ByVal chunkSizeInMB As Integer)
            _ChunkSize = chunkSizeInMB * 1024 * 1024
        End Sub

        ' Returns at once; the events are raised on the thread that called it.
        Public Sub InsertAsync(ByVal authenticator As ClientLoginAuthenticator, ByVal payload As DocumentEntry, ByVal userData As Object)
            _Worker = New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            _Worker.RunWorkerAsync(payload)
        End Sub

        Public Sub CancelAsync(ByVal userData As Object)
            _Worker.CancelAsync()
        End Sub

        Private Sub Upload(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles _Worker.DoWork
            Dim payload As DocumentEntry = CType(e.Argument, DocumentEntry)
            Dim link As AtomLink = payload.Links.First(Function(l) l.Rel = CreateMediaRelation)
            Dim sTarget As String = Path.Combine(DocsFolder.DirectoryOf(link.AbsoluteUri), payload.Title.Text)
            Using source As FileStream = File.OpenRead(payload.MediaSource.FilePath), target As FileStream = File.Create(sTarget)
                Dim buffer(_ChunkSize - 1) As Byte
                Dim iRead As Integer = source.Read(buffer, 0, buffer.Length)
                While iRead > 0 AndAlso Not _Worker.CancellationPending
                    Thread.Sleep(ChunkMilliseconds)
                    target.Write(buffer, 0, iRead)
                    _Worker.ReportProgress(CInt(target.Length * 100 \ source.Length), target.Length)
                    iRead = source.Read(buffer, 0, buffer.Length)
                End While
                e.Cancel = iRead > 0
            End Using
            If e.Cancel Then File.Delete(sTarget)
        End Sub

        Private Sub Worker_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles _Worker.ProgressChanged
            RaiseEvent AsyncOperationProgress(Me, New AsyncOperationProgressEventArgs(e.ProgressPercentage, CLng(e.UserState), Nothing))
        End Sub

        Private Sub Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles _Worker.RunWorkerCompleted
            RaiseEvent AsyncOperationCompleted(Me, New AsyncOperationCompletedEventArgs(e.Error, e.Cancelled, Nothing))
        End Sub
    End Class

End Namespace
