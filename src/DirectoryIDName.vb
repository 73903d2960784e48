''' <summary>
''' One folder of GDocUpload.DirectoryPath.
''' </summary>
Public Class DirectoryIDName
    Public Property ID As String
    Public Property Name As String
End Class
