Imports System.IO
Imports System.Reflection

Public Class CheckTests
    Inherits UpdaterTest

    <Fact>
    Public Sub CheckListsTheVersionAndItsFilesAndEnablesStep2()
        Using New UpdateServer("2.0", Release)
            Assert.Empty(Click(Form.bttnCheckVersion))
        End Using

        ' The file list starts with a heading line that carries the version, then shows each name
        ' that Version.txt lists after the version, in the server's order.
        Assert.Equal({"ไฟล์เวอร์ชั่น 2.0", "a.dll", "Pawn.exe", "settings.ini"}, Form.txtFileList.Lines)
        Assert.EndsWith(" 2.0", Form.bttnCheckVersion.Text)
        Assert.EndsWith(" 2.0", Form.bttnUpdate.Text)
        Assert.False(Form.bttnCheckVersion.Enabled)
        ' Silver marks a step that cannot be used yet or is done, and blue (0, 90, 180) marks the
        ' step that is open now, so the check hands over to download.
        Assert.Equal(Color.Silver, Form.bttnCheckVersion.BackColor)
        Assert.True(Form.bttnDownload.Enabled)
        Assert.Equal(Color.FromArgb(0, 90, 180), Form.bttnDownload.BackColor)
    End Sub

    <Fact>
    Public Sub CheckWithNoServerSaysSoAndKeepsStep2Disabled()
        ' No UpdateServer is running, so nothing answers at the configured address. The check
        ' shows exactly one dialog and stays enabled so it can be retried.
        Assert.Single(Click(Form.bttnCheckVersion))
        Assert.True(Form.bttnCheckVersion.Enabled)
        Assert.False(Form.bttnDownload.Enabled)
    End Sub
End Class

Public Class DownloadTests
    Inherits UpdaterTest

    <Fact>
    Public Sub DownloadFetchesEachFileIntoTheVersionFolderAndEnablesStep3()
        CheckAndDownload()

        For Each name As String In Release
            Assert.Equal("new " & name, File.ReadAllText(Path.Combine(Downloads, name)))
        Next
        ' Each downloaded name is added after the earlier list, one per line, so the text ends
        ' with the release names in order.
        Assert.EndsWith(vbNewLine & String.Join(vbNewLine, Release), Form.txtFileList.Text)
        Assert.True(Form.bttnUpdate.Enabled)
    End Sub

    <Fact>
    Public Sub DownloadRefusesANameOutsideTheVersionFolder()
        ' Joined to the version folder, "..\x" points one level above it. The download shows that
        ' name alone as its message. It leaves no 2.0 folder, even though a.dll is listed first,
        ' so step 3 never opens.
        Using New UpdateServer("2.0", "a.dll", "..\x")
            Assert.Empty(Click(Form.bttnCheckVersion))
            Assert.Equal({"..\x"}, Click(Form.bttnDownload))
        End Using

        Assert.False(Directory.Exists(Downloads))
        Assert.False(Form.bttnUpdate.Enabled)
    End Sub
End Class

Public Class UpdateTests
    Inherits UpdaterTest

    <Fact>
    Public Sub UpdateCopiesEachFileButKeepsTheLastWhereItExists()
        ' The install folder starts with old copies of all three release files, which lets the
        ' test see which ones the update overwrites.
        Dim install As String = NewFolder(Release)
        CheckAndDownload()

        ' The first dialog is a message that names C:\iPawnService, then a folder browser opens
        ' and gets the install folder. a.dll and Pawn.exe are replaced, while settings.ini, the
        ' last file, keeps its old text.
        Dim said As List(Of String) = Click(Form.bttnUpdate, install)

        Assert.Equal(2, said.Count)
        Assert.Contains("C:\iPawnService", said(0))
        Assert.Equal("browser", said(1))
        Assert.Equal("new a.dll", File.ReadAllText(Path.Combine(install, "a.dll")))
        Assert.Equal("new Pawn.exe", File.ReadAllText(Path.Combine(install, "Pawn.exe")))
        Assert.Equal("old settings.ini", File.ReadAllText(Path.Combine(install, "settings.ini")))
        ' After a successful update, the step panel hides, Label3 shows, and the downloaded 2.0
        ' folder and the Version.txt beside the program are deleted.
        Assert.False(Form.Panel1.Visible)
        Assert.True(Form.Label3.Visible)
        Assert.False(Directory.Exists(Downloads))
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "Version.txt")))
    End Sub

    <Fact>
    Public Sub UpdateWithNoInstallFolderShowsThePathAndOpensTheBrowser()
        CheckAndDownload()

        ' The browser is given no folder, so it is cancelled. The path box and browse button then
        ' show, the panel stays, and the downloads are kept.
        Dim said As List(Of String) = Click(Form.bttnUpdate)

        Assert.Equal(2, said.Count)
        Assert.Contains("C:\iPawnService", said(0))
        Assert.Equal("browser", said(1))
        Assert.True(Form.txtPath.Visible)
        Assert.True(Form.btnBrowsePath.Visible)
        Assert.True(Form.Panel1.Visible)
        Assert.True(File.Exists(Path.Combine(Downloads, "a.dll")))
    End Sub
End Class

Public Class BrowseTests
    Inherits UpdaterTest

    Private Sub PressCtrlD()
        ' Calls the form's protected OnKeyDown through reflection, so the form reacts to Ctrl+D
        ' without a real keystroke.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {New KeyEventArgs(Keys.Control Or Keys.D)})
    End Sub

    <Fact>
    Public Sub BrowseAsksAgainUntilTheFolderHoldsPawnExeThenUpdatesIntoIt()
        Dim other As String = NewFolder(), install As String = NewFolder("Pawn.exe")
        CheckAndDownload()
        PressCtrlD()

        ' The first browser gets other, which holds no Pawn.exe, so a message naming it appears
        ' and the browser opens again. The second answer, install, is accepted, copied into
        ' txtPath and updated into, and every file ends up new there.
        Dim said As List(Of String) = Click(Form.btnBrowsePath, other, install)

        Assert.Equal(3, said.Count)
        Assert.Equal("browser", said(0))
        Assert.Contains(other, said(1))
        Assert.Equal("browser", said(2))
        Assert.Equal(install, Form.txtPath.Text)
        For Each name As String In Release
            Assert.Equal("new " & name, File.ReadAllText(Path.Combine(install, name)))
        Next
        Assert.False(Form.Panel1.Visible)
    End Sub

    <Fact>
    Public Sub CtrlDShowsThePathOnlyWhileStep3IsEnabled()
        ' Before check and download, step 3 is disabled, so Ctrl+D leaves the path controls
        ' hidden.
        PressCtrlD()
        Assert.False(Form.txtPath.Visible)
        Assert.False(Form.btnBrowsePath.Visible)

        CheckAndDownload()
        PressCtrlD()
        Assert.True(Form.txtPath.Visible)
        Assert.True(Form.btnBrowsePath.Visible)
    End Sub
End Class
