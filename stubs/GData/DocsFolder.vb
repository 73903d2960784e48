' Stand-in for the Google Docs service's storage: the account's Docs are the local folder named by
' the environment variable GDOCS_STUB_ROOT, and its subdirectories are the folders.
Imports System.IO
Imports System.Text

Friend Module DocsFolder

    Public Const EntryIdPrefix As String = "https://docs.google.com/feeds/id/folder%3A"

    Public Function Root() As String
        Dim sRoot As String = Environment.GetEnvironmentVariable("GDOCS_STUB_ROOT")
        If String.IsNullOrEmpty(sRoot) Then Throw New InvalidOperationException("GDOCS_STUB_ROOT is not set")
        Return sRoot
    End Function

    ' A folder's ID is its path below the root as UTF-8 bytes in hex, so URIs carry it unchanged.
    Public Function IdOf(ByVal relativePath As String) As String
        Return BitConverter.ToString(Encoding.UTF8.GetBytes(relativePath)).Replace("-", "")
    End Function

    ' The directory of the folder that a URI names after "folder%3A"; the root where it names none
    ' or "root".
    Public Function DirectoryOf(ByVal uri As String) As String
        Dim parts As String() = System.Uri.UnescapeDataString(uri).Split("/"c)
        Dim sId As String = parts.Where(Function(p) p.StartsWith("folder:")).Select(Function(p) p.Substring(7)).FirstOrDefault
        If sId Is Nothing OrElse sId = "root" Then Return Root()
        Dim bytes As Byte() = Enumerable.Range(0, sId.Length \ 2).Select(Function(i) Convert.ToByte(sId.Substring(2 * i, 2), 16)).ToArray
        Return Path.Combine(Root(), Encoding.UTF8.GetString(bytes))
    End Function

    Public Function RelativePath(ByVal directory As String) As String
        Return directory.Substring(Root().Length).TrimStart(Path.DirectorySeparatorChar)
    End Function

End Module
