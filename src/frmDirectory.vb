Imports Google.GData.Client
Imports Google.GData.Documents
Public Class frmDirectory
    ''' <summary>
    ''' Shared upload settings. They must be assigned before the form loads, because Load and every
    ''' navigation step read its DirectoryPath and DirectoryID.
    ''' </summary>
    Dim _oGDocUpload As GDocUpload
    Public Property oGDocUpload() As GDocUpload
        Get
            Return _oGDocUpload
        End Get
        Set(ByVal value As GDocUpload)
            _oGDocUpload = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the list with the collections for the upload's current path, then shows that path as
    ''' text.
    ''' </summary>
    Private Sub frmDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim docList As DocumentsFeed = Application_Library.GetCollections(oGDocUpload)
        SetList(docList)
        DisplayFolderPath()
    End Sub


    ''' <summary>
    ''' Requests the folder feed with a plain WebRequest and reads the whole response as text. It
    ''' closes the reader before the response.
    ''' </summary>
    Protected Sub GetCollection()
        Dim url As String = "https://docs.google.com/feeds/default/private/full/-/folder"
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)
        Dim webResponse As System.Net.HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
        Dim receiveStream As System.IO.Stream = webResponse.GetResponseStream()
        Dim readStream As New System.IO.StreamReader(receiveStream)
        Dim response As String = readStream.ReadToEnd()
        readStream.Close()
        webResponse.Close()
    End Sub

    Dim AtomEntryStack As Stack(Of Google.GData.Client.AtomEntry) = New Stack(Of Google.GData.Client.AtomEntry)
    Dim _SelectedEntry As Google.GData.Client.AtomEntry = Nothing
    Public Property SelectedEntry As Google.GData.Client.AtomEntry
        Get
            Return _SelectedEntry
        End Get
        Set(ByVal value As Google.GData.Client.AtomEntry)
            _SelectedEntry = value
        End Set
    End Property
    Private Sub lstCollections_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCollections.DoubleClick
        ' The selected item is read late-bound from the sender. With nothing selected, CType
        ' yields Nothing and the double-click does nothing.
        Dim gdc As GDataCollection = CType(sender.SelectedItem, GDataCollection)
        ' The folder ID is stored as the entry's URI with the folder feed prefix removed, so a URI
        ' ending in folder%3Aabc is kept as abc.
        If gdc IsNot Nothing Then
            ' add to document path for folder
            oGDocUpload.DirectoryPath.Add(New DirectoryIDName With {.ID = gdc.Entry.Id.AbsoluteUri.Replace("https://docs.google.com/feeds/id/folder%3A", ""), .Name = gdc.Entry.Title.Text})
            ' The path is extended first, so this fetch returns the children of the folder just
            ' entered.
            Dim ChildEntries As DocumentsFeed = Application_Library.GetCollections(oGDocUpload)
            ' The label is appended here rather than rebuilt through DisplayFolderPath, using a
            ' backslash as the separator.
            lblPath.Text &= gdc.Entry.Title.Text & "\"
            ' A folder with no child collections leaves an empty list.
            If ChildEntries.Entries.Count > 0 Then
                SetList(ChildEntries)
            Else
                lstCollections.Items.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the list contents with the entries sorted by title. Each entry is wrapped in
    ''' GDataCollection so the list shows its title.
    ''' </summary>
    Protected Sub SetList(ByVal collections As DocumentsFeed)
        lstCollections.Items.Clear()
        For Each collection As Google.GData.Client.AtomEntry In collections.Entries.OrderBy(Function(f) f.Title.Text)
            Dim docCollection As New GDataCollection(collection)
            lstCollections.Items.Add(docCollection)
            ' if this is the currently selected folder
            If collection.Id.AbsoluteUri.EndsWith(oGDocUpload.DirectoryID) Then
                lstCollections.SelectedItem = docCollection
            End If
        Next
    End Sub

    ''' <summary>
    ''' At the root the path is empty, so the click changes nothing.
    ''' </summary>
    Private Sub btnUpDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpDir.Click
        If oGDocUpload.DirectoryPath.Count > 0 Then
            oGDocUpload.DirectoryPath.Remove(oGDocUpload.DirectoryPath.LastOrDefault)
            Dim ChildEntries As DocumentsFeed = Application_Library.GetCollections(oGDocUpload)
            SetList(ChildEntries)
            DisplayFolderPath()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the label from the upload's description, replacing any text appended during
    ''' double-clicks.
    ''' </summary>
    Protected Sub DisplayFolderPath()
        lblPath.Text = oGDocUpload.DirectoryDescription
    End Sub
End Class
''' <summary>
''' Wraps an Atom entry for list display. ToString needs Entry and its Title to be set.
''' </summary>
Public Class GDataCollection
    Public Property Entry As AtomEntry = Nothing
    Public Sub New(ByVal entry As AtomEntry)
        Me.Entry = entry
    End Sub

    Public Overrides Function ToString() As String
        Return Entry.Title.Text
    End Function
End Class
