''' <summary>
''' Edits the upload settings held in a shared GDocUpload through two-way data binding. The username
''' and password are bound on load, and the folder description is bound one second later by a timer.
''' The folder is picked in a separate dialog.
''' </summary>
Public Class frmSettings
    Dim _oGDocUpload As GDocUpload = Nothing
    Public Property oGDocUpload() As GDocUpload
        Get
            Return _oGDocUpload
        End Get
        Set(ByVal value As GDocUpload)
            _oGDocUpload = value
        End Set
    End Property

    Dim WithEvents _Tmr As New Timer

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The bindings below need an object to bind to, so loading without one fails at once.
        If oGDocUpload Is Nothing Then
            Throw New Exception("oGDocUpload Property not set!")
        End If

        txtPassword.DataBindings.Add("Text", oGDocUpload, "Password")
        txtUser.DataBindings.Add("Text", oGDocUpload, "Username")
        txtDir.Text = "Loading ..."
        ' The folder binding waits one second; "Loading ..." shows until it replaces the text.
        _Tmr.Interval = 1000
        _Tmr.Start()


    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Save only hides the form, because the bound textboxes have already written their edits
        ' into oGDocUpload.
        Me.Hide()

    End Sub

    Private Sub btnSetDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDirectory.Click

        Dim frmDirectory As New frmDirectory

        frmDirectory.oGDocUpload = oGDocUpload

        Dim drResult As DialogResult = frmDirectory.ShowDialog(Me)

        If drResult = Windows.Forms.DialogResult.OK Then
            ' Only OK adopts the dialog's object and shows its folder description; any other
            ' result keeps the current settings.
            _oGDocUpload = frmDirectory.oGDocUpload
            txtDir.Text = oGDocUpload.DirectoryDescription
        End If
        frmDirectory.Dispose()

    End Sub

    Private Sub SetDirDesc() Handles _Tmr.Tick


        _Tmr.Stop()
        txtDir.DataBindings.Add("Text", oGDocUpload, "DirectoryDescription")


    End Sub


End Class
