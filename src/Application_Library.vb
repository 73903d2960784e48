Imports Google.GData.Documents
Imports System.IO
Public Class Application_Library

    ''' <summary>
    ''' Signs in with the GDocUpload's Username and Password and returns the folders directly inside
    ''' its current folder (DirectoryID, or the root when that is empty).
    ''' </summary>
    Public Shared Function GetCollections(ByVal oGDocUpload As GDocUpload) As DocumentsFeed
        Dim service As New DocumentsService("J2PIGDocUpload")
        service.setUserCredentials(oGDocUpload.Username, oGDocUpload.Password)
        Dim sFolder As String = If(String.IsNullOrEmpty(oGDocUpload.DirectoryID), "root", oGDocUpload.DirectoryID)
        Return service.Query(New DocumentsListQuery("https://docs.google.com/feeds/default/private/full/folder%3A" & sFolder & "/contents/-/folder"))
    End Function

    ''' <summary>
    ''' The content type for the file's extension.
    ''' </summary>
    Public Shared Function GetMIMEType(ByVal fiFile As FileInfo) As String
        Return System.Web.MimeMapping.GetMimeMapping(fiFile.Name)
    End Function
End Class
