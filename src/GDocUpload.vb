''' <summary>
''' The account and folder that the dialogs edit and the upload uses.
''' </summary>
Public Class GDocUpload
    Public Property Username As String
    Public Property Password As String

    ''' <summary>The folders from the root down to the chosen one.</summary>
    Public Property DirectoryPath As New List(Of DirectoryIDName)

    ''' <summary>The innermost folder's ID; empty at the root.</summary>
    Public ReadOnly Property DirectoryID As String
        Get
            If DirectoryPath.Count = 0 Then Return ""
            Return DirectoryPath.Last.ID
        End Get
    End Property

    ''' <summary>"Root\", then each folder's name followed by "\".</summary>
    Public ReadOnly Property DirectoryDescription As String
        Get
            Return "Root\" & String.Concat(DirectoryPath.Select(Function(d) d.Name & "\"))
        End Get
    End Property
End Class
