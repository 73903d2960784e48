Imports System.IO
Imports System.Reflection
Imports System.Threading
''' <summary>
''' Runs the dialogs on the test's thread as a program's message loop would.
''' </summary>
Module FormTesting

    ''' <summary>Makes a new GDOCS_STUB_ROOT holding the given folders ("B/Sub" for a subfolder).</summary>
    Function UseDocs(ParamArray folders As String()) As String
        ' BackgroundWorker captures the current SynchronizationContext when it starts. With this
        ' context installed, the uploader's progress and completed events are posted back to this
        ' thread, where WaitFor pumps them.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim sRoot As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        For Each sFolder As String In folders
            Directory.CreateDirectory(Path.Combine(sRoot, sFolder))
        Next
        ' This is needed when no folders are given, as in UseDocs(), because the loop then creates
        ' nothing. When the root already exists, the call does nothing.
        Directory.CreateDirectory(sRoot)
        ' The variable is process-wide and DocsFolder.Root reads it on each call, which is why
        ' test parallelization is disabled for the assembly.
        Environment.SetEnvironmentVariable("GDOCS_STUB_ROOT", sRoot)
        Return sRoot
    End Function

    Function Find(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        ' Searching all children finds controls nested in panels. Single throws when the name is
        ' missing or appears twice.
        Return CType(frm.Controls.Find(name, True).Single, T)
    End Function

    ''' <summary>
    ''' The condition is polled while DoEvents runs timers, form loads and posted worker events on
    ''' this thread. The test fails if 30 seconds pass first.
    ''' </summary>
    Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim dtEnd As Date = Date.Now.AddSeconds(30)
        While Not condition()
            Assert.True(Date.Now < dtEnd, "timed out")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Sub DoubleClick(ByVal lst As ListBox)
        ' OnDoubleClick is protected, so it is invoked through reflection to raise the DoubleClick
        ' event without any mouse input.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
    End Sub

    Function Titles(ByVal lst As ListBox) As String()
        Return lst.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray
    End Function

    ''' <summary>Opens the named folders one inside the other in frmDirectory and presses OK.</summary>
    Sub ChooseFolder(ByVal oGDocUpload As GDocUpload, ParamArray names As String())
        Using frm As New frmDirectory With {.oGDocUpload = oGDocUpload}
            frm.Show()
            Dim lst As ListBox = Find(Of ListBox)(frm, "lstCollections")
            For Each sName As String In names
                ' A name that is not in the list gives IndexOf −1, and that clears the selection
                ' instead of choosing a folder.
                lst.SelectedIndex = Array.IndexOf(Titles(lst), sName)
                DoubleClick(lst)
            Next
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using
    End Sub

End Module
