Imports System.IO
''' <summary>
''' Does the calling program's part: settings first, then the upload of the file named on the
''' command line.
''' </summary>
Module Example
    Sub Main(ByVal args As String())
        Dim oGDocUpload As New GDocUpload
        Dim frmSettings As New frmSettings With {.oGDocUpload = oGDocUpload}
        If frmSettings.ShowDialog() = DialogResult.OK AndAlso args.Length > 0 Then
            Dim frmProgress As New frmProgress With {.fiToUpload = New FileInfo(args(0)), .oGDocUpload = oGDocUpload}
            frmProgress.ShowDialog()
        End If
    End Sub
End Module
