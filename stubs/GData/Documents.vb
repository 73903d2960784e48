' Stand-in for the Documents part of Google's GData .NET client library (Google.GData.Documents,
' Google.Documents): only the members that src/ calls, answering folder queries from the local
' folder GDOCS_STUB_ROOT (see DocsFolder.vb). Sign-in is not rebuilt: setUserCredentials keeps the
' credentials and checks nothing.
Imports System.IO
Imports Google.GData.Client

Namespace Google.GData.Documents

    Public Class DocumentEntry
        Inherits AtomEntry
        Public Property MediaSource As MediaFileSource
    End Class

    Public Class DocumentsFeed
        Inherits AtomFeed
    End Class

    Public Class DocumentsListQuery
        Public ReadOnly Property Uri As String
        Public Sub New(ByVal queryUri As String)
            Uri = queryUri
        End Sub
    End Class

    Public Class DocumentsService
        Private _Username As String
        Private _Password As String

        Public Sub New(ByVal applicationName As String)
        End Sub

        Public Sub setUserCredentials(ByVal username As String, ByVal password As String)
            _Username = username
            _Password = password
        End Sub

        ' A folder query lists the folders directly inside the folder that the URI names, as they
        ' are on disk now.
        Public Function Query(ByVal feedQuery As DocumentsListQuery) As DocumentsFeed
            Dim feed As New DocumentsFeed
            For Each sDirectory As String In Directory.GetDirectories(DocsFolder.DirectoryOf(feedQuery.Uri))
                Dim entry As New AtomEntry With {.Id = New AtomBaseLink(DocsFolder.EntryIdPrefix & DocsFolder.IdOf(DocsFolder.RelativePath(sDirectory)))}
                entry.Title.Text = Path.GetFileName(sDirectory)
                feed.Entries.Add(entry)
            Next
            Return feed
        End Function
    End Class

End Namespace

Namespace Google.Documents

    Public Class Document
        Public ReadOnly Property DocumentEntry As New Google.GData.Documents.DocumentEntry

        Public Property Title As String
            Get
                Return DocumentEntry.Title.Text
            End Get
            Set(ByVal value As String)
                DocumentEntry.Title.Text = value
            End Set
        End Property

        Public Property MediaSource As MediaFileSource
            Get
                Return DocumentEntry.MediaSource
            End Get
            Set(ByVal value As MediaFileSource)
                DocumentEntry.MediaSource = value
            End Set
        End Property
    End Class

End Namespace
