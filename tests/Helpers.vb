Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Serves a release from a temporary folder on loopback, at the address that the tests' App.config gives
' the updater: Version.txt names the version and the files, and each file holds "new " and its name.
Friend Class UpdateServer
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Listener As New HttpListener()

    Public Sub New(version As String, ParamArray files() As String)
        Directory.CreateDirectory(Path.Combine(Folder, version))
        File.WriteAllText(Path.Combine(Folder, "Version.txt"), version & "," & String.Join(",", files))
        For Each name As String In files
            File.WriteAllText(Path.Combine(Folder, version, name), "new " & name)
        Next
        Listener.Prefixes.Add(ConfigurationManager.AppSettings("UpdateServer"))
        Listener.Start()
        Listener.BeginGetContext(AddressOf Serve, Nothing)
    End Sub

    Private Sub Serve(result As IAsyncResult)
        If Not Listener.IsListening Then Return
        Dim context As HttpListenerContext = Listener.EndGetContext(result)
        Listener.BeginGetContext(AddressOf Serve, Nothing)
        Dim served As String = Path.Combine(Folder, context.Request.Url.AbsolutePath.TrimStart("/"c))
        If File.Exists(served) Then
            Dim data As Byte() = File.ReadAllBytes(served)
            context.Response.OutputStream.Write(data, 0, data.Length)
        Else
            context.Response.StatusCode = 404
        End If
        context.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
        Directory.Delete(Folder, True)
    End Sub
End Class

' Each test opens the updater's window afresh, with no download of an earlier test beside it, and
' answers the modal dialogs that a click opens as a user would.
Public MustInherit Class UpdaterTest
    Implements IDisposable

    Friend ReadOnly Form As New frmipawnservice()
    Protected ReadOnly Downloads As String = Path.Combine(Application.StartupPath, "2.0")
    Protected Shared ReadOnly Release As String() = {"a.dll", "Pawn.exe", "settings.ini"}
    Private ReadOnly Folders As New List(Of String)

    Protected Sub New()
        Form.Show()
        Application.DoEvents()
    End Sub

    ' Clicks the button; reads and closes each message box, and gives each folder browser the next of
    ' the folders (none left: cancelled). Returns what the dialogs said, "browser" for each browser.
    Friend Function Click(button As Button, ParamArray folders() As String) As List(Of String)
        Dim said As New List(Of String), left As New Queue(Of String)(folders)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms
                        If dialog Is Form OrElse Not dialog.Visible Then Continue For
                        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then
                            said.Add(CStr(text.GetValue(dialog)))
                            dialog.DialogResult = DialogResult.OK
                        ElseIf left.Count > 0 Then
                            said.Add("browser")
                            Form.FolderBrowserDialog1.SelectedPath = left.Dequeue()
                            dialog.DialogResult = DialogResult.OK
                        Else
                            said.Add("browser")
                            dialog.DialogResult = DialogResult.Cancel
                        End If
                        Exit For
                    Next
                End Sub
            timer.Start()
            button.PerformClick()
        End Using
        Return said
    End Function

    Friend Sub CheckAndDownload()
        Using New UpdateServer("2.0", Release)
            Assert.Empty(Click(Form.bttnCheckVersion))
            Assert.Empty(Click(Form.bttnDownload))
        End Using
    End Sub

    ' A new temporary folder holding each given file, with "old " and its name in it.
    Protected Function NewFolder(ParamArray files() As String) As String
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        For Each name As String In files
            File.WriteAllText(Path.Combine(folder, name), "old " & name)
        Next
        Folders.Add(folder)
        Return folder
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        File.Delete(Path.Combine(Application.StartupPath, "Version.txt"))
        If Directory.Exists(Downloads) Then Directory.Delete(Downloads, True)
        For Each folder As String In Folders
            Directory.Delete(folder, True)
        Next
    End Sub
End Class
