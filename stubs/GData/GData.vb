' Stand-in for Google's GData .NET client library (Google.GData.Client): only the members that
' src/ calls. Sign-in (ClientLoginAuthenticator) is not rebuilt: it keeps the credentials and lets
' the code run.
Imports System.ComponentModel

Namespace Google.GData.Client

    Public Class AtomBaseLink
        Public Property AbsoluteUri As String
        Public Sub New(ByVal uri As String)
            AbsoluteUri = uri
        End Sub
    End Class

    Public Class AtomLink
        Inherits AtomBaseLink
        Public Property Rel As String
        Public Sub New(ByVal uri As String)
            MyBase.New(uri)
        End Sub
    End Class

    Public Class AtomTextConstruct
        Public Property Text As String
    End Class

    Public Class AtomEntry
        Public Property Id As AtomBaseLink
        Public Property Title As New AtomTextConstruct
        Public ReadOnly Property Links As New List(Of AtomLink)
    End Class

    Public Class AtomFeed
        Public ReadOnly Property Entries As New List(Of AtomEntry)
    End Class

    Public Class MediaFileSource
        Public ReadOnly Property FilePath As String
        Public ReadOnly Property ContentType As String
        Public Sub New(ByVal filePath As String, ByVal contentType As String)
            Me.FilePath = filePath
            Me.ContentType = contentType
        End Sub
    End Class

    Public Class ServiceNames
        Public Const Documents As String = "writely"
    End Class

    ' Sign-in stand-in: keeps what it is given and checks nothing.
    Public Class ClientLoginAuthenticator
        Private ReadOnly _Username As String
        Private ReadOnly _Password As String
        Public Sub New(ByVal applicationName As String, ByVal serviceName As String, ByVal username As String, ByVal password As String)
            _Username = username
            _Password = password
        End Sub
    End Class

    Public Class AsyncOperationProgressEventArgs
        Inherits ProgressChangedEventArgs
        ''' <summary>Bytes sent so far.</summary>
        Public ReadOnly Property Position As Long
        Public Sub New(ByVal progressPercentage As Integer, ByVal position As Long, ByVal userState As Object)
            MyBase.New(progressPercentage, userState)
            Me.Position = position
        End Sub
    End Class

    Public Class AsyncOperationCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Public Sub New(ByVal [error] As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New([error], cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub AsyncOperationProgressEventHandler(ByVal sender As Object, ByVal e As AsyncOperationProgressEventArgs)
    Public Delegate Sub AsyncOperationCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncOperationCompletedEventArgs)

End Namespace
