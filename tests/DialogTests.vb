Imports System.IO
Imports J2PIGoogleDocs.FormTesting
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SettingsTests

    <Fact>
    Public Sub SettingsWriteTheAccountAndShowTheChosenFolder()
        ' UseDocs also installs the Windows Forms synchronization context on this thread, and it
        ' creates a fresh root holding the folders A and B.
        UseDocs("A", "B")
        Dim oGDocUpload As New GDocUpload
        Using frm As New frmSettings With {.oGDocUpload = oGDocUpload}
            frm.Show()
            Dim txtDir As TextBox = Find(Of TextBox)(frm, "txtDir")
            ' Right after Show, the folder box is expected to say "Loading ..."; WaitFor then
            ' pumps messages until it reads "Root\", which is the description of an empty
            ' DirectoryPath.
            Assert.Equal("Loading ...", txtDir.Text)
            WaitFor(Function() txtDir.Text = "Root\")

            ' Typed as a user would: each box is left for the next, which writes it through its binding.
            Dim txtUser As TextBox = Find(Of TextBox)(frm, "txtUser")
            Dim txtPassword As TextBox = Find(Of TextBox)(frm, "txtPassword")
            txtUser.Focus()
            txtUser.Text = "alice"
            txtPassword.Focus()
            txtPassword.Text = "secret"
            Find(Of Button)(frm, "btnSave").Focus()
            ' The picker is modal: a timer answers it, opening "B" and pressing OK.
            Dim tmrPicker As New Timer With {.Interval = 100}
            AddHandler tmrPicker.Tick,
                Sub()
                    ' The timer can tick before the picker exists or while it is still opening, so
                    ' it returns and waits for a later tick until a visible picker is found.
                    Dim frmDirectory As frmDirectory = Application.OpenForms.OfType(Of frmDirectory).FirstOrDefault
                    If frmDirectory Is Nothing OrElse Not frmDirectory.Visible Then Return
                    ' The timer is stopped before acting because the double-click and the OK click
                    ' run more messages, and a further tick could then act on the same picker
                    ' again.
                    tmrPicker.Stop()
                    Dim lst As ListBox = Find(Of ListBox)(frmDirectory, "lstCollections")
                    lst.SelectedIndex = 1
                    DoubleClick(lst)
                    Find(Of Button)(frmDirectory, "btnOK").PerformClick()
                End Sub
            tmrPicker.Start()
            ' The assert that follows expects the folder box to be updated already, so this click
            ' has to return only after the timer's OK has closed the picker.
            Find(Of Button)(frm, "btnSetDirectory").PerformClick()
            ' Opening B from the root gives the path [B], so DirectoryDescription is "Root\" plus
            ' "B\".
            Assert.Equal("Root\B\", txtDir.Text)

            Find(Of Button)(frm, "btnSave").PerformClick()
            Assert.False(frm.Visible)
            ' The account typed into the boxes is expected to reach the same GDocUpload object
            ' that was handed to the form.
            Assert.Equal("alice", oGDocUpload.Username)
            Assert.Equal("secret", oGDocUpload.Password)
        End Using
    End Sub

End Class

Public Class DirectoryTests

    <Fact>
    Public Sub PickerOpensAFolderAndGoesBackUp()
        ' "B/Sub" creates both B and B\Sub, so B has one subfolder and A has none.
        UseDocs("A", "B", "B/Sub")
        Dim oGDocUpload As New GDocUpload
        Using frm As New frmDirectory With {.oGDocUpload = oGDocUpload}
            frm.Show()
            Dim lst As ListBox = Find(Of ListBox)(frm, "lstCollections")
            Dim lblPath As Label = Find(Of Label)(frm, "lblPath")
            ' Only the root's direct subfolders are expected, because the stub's Query lists just
            ' the top-level directories of the folder in the URI, so Sub is left out.
            Assert.Equal({"A", "B"}, Titles(lst))

            lst.SelectedIndex = 1
            DoubleClick(lst)
            Assert.Equal("Root\B\", lblPath.Text)
            Assert.Equal({"Sub"}, Titles(lst))

            Find(Of Button)(frm, "btnUpDir").PerformClick()
            Assert.Equal("Root\", lblPath.Text)
            Assert.Equal({"A", "B"}, Titles(lst))
        End Using
    End Sub

    <Fact>
    Public Sub PickerEmptiesTheListInALeafAndIgnoresNoSelectionAndUpAtTheRoot()
        UseDocs("A", "B")
        Dim oGDocUpload As New GDocUpload
        Using frm As New frmDirectory With {.oGDocUpload = oGDocUpload}
            frm.Show()
            Dim lst As ListBox = Find(Of ListBox)(frm, "lstCollections")
            Dim lblPath As Label = Find(Of Label)(frm, "lblPath")

            ' At the root, Up is expected to change nothing, neither the path nor the list.
            Find(Of Button)(frm, "btnUpDir").PerformClick()
            Assert.Equal("Root\", lblPath.Text)
            Assert.Equal({"A", "B"}, Titles(lst))

            lst.SelectedIndex = 0
            DoubleClick(lst)
            Assert.Equal("Root\A\", lblPath.Text)
            ' A has no subfolders, so opening it is expected to leave the list empty.
            Assert.Empty(lst.Items)

            ' A double-click on the empty list, with nothing selected, must not open anything;
            ' DirectoryPath keeps its single entry, A.
            DoubleClick(lst)
            Assert.Equal("Root\A\", lblPath.Text)
            Assert.Single(oGDocUpload.DirectoryPath)
        End Using
    End Sub

End Class

Public Class ProgressTests

    ''' <summary>
    ''' Seeding Random with the size gives the same bytes for the same size. The ".pdf" extension
    ''' makes GetMIMEType return application/pdf, and the random name keeps runs from sharing a
    ''' file.
    ''' </summary>
    Private Function MakeFile(ByVal iBytes As Integer) As FileInfo
        Dim bytes(iBytes - 1) As Byte
        Call New Random(iBytes).NextBytes(bytes)
        Dim sFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".pdf")
        File.WriteAllBytes(sFile, bytes)
        Return New FileInfo(sFile)
    End Function

    <Fact>
    Public Sub UploadCopiesTheFileIntoTheChosenFolder()
        Dim sRoot As String = UseDocs("A", "B/Inner")
        Dim oGDocUpload As New GDocUpload
        ' The folder is chosen through the picker, so DirectoryPath becomes [B, Inner] and the
        ' upload target is sRoot\B\Inner.
        ChooseFolder(oGDocUpload, "B", "Inner")
        ' 5 × 512 × 1024 = 2,621,440 bytes, which is 2560 KB.
        Dim fiFile As FileInfo = MakeFile(5 * 512 * 1024)
        Using frm As New frmProgress With {.fiToUpload = fiFile, .oGDocUpload = oGDocUpload}
            Dim lblDescription As Label = Find(Of Label)(frm, "lblUploadDescription")
            Dim lblPercent As Label = Find(Of Label)(frm, "lblPercent")
            Dim shown As New List(Of String)
            ' Each change of the percentage is recorded together with the description, because
            ' only the final text would still be on screen after the wait.
            AddHandler lblPercent.TextChanged, Sub() shown.Add(lblDescription.Text & " " & lblPercent.Text)
            frm.Show()
            Dim btnDone As Button = Find(Of Button)(frm, "btnDone")
            WaitFor(Function() btnDone.Visible)

            Assert.Equal("Upload Complete!", lblDescription.Text)
            ' 2560 is the file's size in KB. 40 % matches a first chunk of 1 MB: 1,048,576 × 100 \
            ' 2,621,440 = 40.
            Assert.Contains(shown, Function(s) s.EndsWith("/2560 40 %"))
            Assert.Equal(File.ReadAllBytes(fiFile.FullName), File.ReadAllBytes(Path.Combine(sRoot, "B", "Inner", fiFile.Name)))
            btnDone.PerformClick()
            Assert.False(frm.Visible)
        End Using

        ' The chosen folder is gone by the time of the next upload: the form says it failed.
        Directory.Delete(Path.Combine(sRoot, "B", "Inner"), True)
        ' In the stub, File.Create into the deleted folder throws, and BackgroundWorker passes
        ' that exception to the completed event as its Error.
        Using frm As New frmProgress With {.fiToUpload = fiFile, .oGDocUpload = oGDocUpload}
            frm.Show()
            WaitFor(Function() Find(Of Button)(frm, "btnDone").Visible)
            Assert.StartsWith("Upload Failed! ", Find(Of Label)(frm, "lblUploadDescription").Text)
        End Using
    End Sub

    <Fact>
    Public Sub UploadGoesToTheRootWhenNoFolderIsChosen()
        Dim sRoot As String = UseDocs("A")
        Dim fiFile As FileInfo = MakeFile(1000)
        ' A new GDocUpload has an empty DirectoryPath, so DirectoryID is "" and the stub resolves
        ' the upload URI to the root directory itself.
        Using frm As New frmProgress With {.fiToUpload = fiFile, .oGDocUpload = New GDocUpload}
            frm.Show()
            WaitFor(Function() Find(Of Button)(frm, "btnDone").Visible)
            Assert.True(File.Exists(Path.Combine(sRoot, fiFile.Name)))
        End Using
    End Sub

    <Fact>
    Public Sub CancelDuringTheUploadEndsWithUploadCancelled()
        UseDocs()
        ' At 3 MB the upload takes several chunks of 300 ms each in the stub, which leaves time
        ' for the clicks below.
        Using frm As New frmProgress With {.fiToUpload = MakeFile(3 * 1024 * 1024), .oGDocUpload = New GDocUpload}
            Dim lblDescription As Label = Find(Of Label)(frm, "lblUploadDescription")
            Dim btnCancel As Button = Find(Of Button)(frm, "btnCancel")
            frm.Show()
            ' This first click comes before any percentage has appeared. The test then only asks
            ' that progress is still reported before the second click, which is expected to end
            ' the upload as cancelled.
            btnCancel.PerformClick()
            WaitFor(Function() Find(Of Label)(frm, "lblPercent").Text <> "")
            btnCancel.PerformClick()
            WaitFor(Function() lblDescription.Text = "Upload Cancelled!")
            ' A cancelled upload is expected to leave Done hidden.
            Assert.False(Find(Of Button)(frm, "btnDone").Visible)
        End Using
    End Sub

End Class

Public Class RuleTests

    <Fact>
    Public Sub DirectoryIDAndDescriptionFollowThePath()
        Dim oGDocUpload As New GDocUpload
        ' With an empty path there is no innermost folder, so the ID is "" and the description is
        ' just "Root\".
        Assert.Equal("", oGDocUpload.DirectoryID)
        Assert.Equal("Root\", oGDocUpload.DirectoryDescription)
        oGDocUpload.DirectoryPath.Add(New DirectoryIDName With {.ID = "r1", .Name = "Reports"})
        oGDocUpload.DirectoryPath.Add(New DirectoryIDName With {.ID = "y2", .Name = "2024"})
        Assert.Equal("y2", oGDocUpload.DirectoryID)
        Assert.Equal("Root\Reports\2024\", oGDocUpload.DirectoryDescription)
    End Sub

    <Fact>
    Public Sub GetMIMETypeFollowsTheExtension()
        Assert.Equal("application/pdf", Application_Library.GetMIMEType(New FileInfo("report.pdf")))
        ' An extension that MimeMapping does not know maps to its default,
        ' application/octet-stream.
        Assert.Equal("application/octet-stream", Application_Library.GetMIMEType(New FileInfo("data.unknownext")))
    End Sub

End Class
