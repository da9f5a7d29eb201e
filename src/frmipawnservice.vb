Imports System.IO

''' <summary>
''' Drives a three-step updater form: check the version, download the files, then copy them into the
''' install folder. The check step fetches Version.txt from the configured server and splits it on
''' commas into strValue, where element 0 is the version name and the rest are file names. The
''' download step saves those files into a folder named after the version beside the executable. The
''' update step copies them into SaveDirectory, then deletes the staging folder and Version.txt.
''' Each button enables the next, so the handlers rely on strValue and NewVersion being filled by
''' the earlier steps.
''' </summary>
Public Class frmipawnservice

    Dim SaveDirectory As String = "C:\iPawnService"
    ''' <summary>
    ''' URLs are built by plain concatenation, so this setting must end with a slash.
    ''' </summary>
    Dim UpdateServer As String = System.Configuration.ConfigurationManager.AppSettings("UpdateServer")
    Dim NewVersion As String
    ''' <summary>
    ''' Shared by the download and update handlers; index 0 holds the version, indexes 1 onward hold
    ''' file names relative to the version folder.
    ''' </summary>
    Dim strValue() As String

    Private Sub frmipawnservice_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            ' Ctrl+D reveals the install-path controls, but only while the update step is
            ' available.
            If (e.KeyCode = Keys.D And e.Control = True) Then
                If bttnUpdate.Enabled = True Then
                    txtPath.Visible = True
                    btnBrowsePath.Visible = True
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmipawnservice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Fix SSL Error ในระบบ Windows ขะ XP
            System.Net.ServicePointManager.Expect100Continue = True
            ' The protocol flags are ORed so any of TLS 1.0, 1.1 or 1.2 can be negotiated; this
            ' must run before the first download.
            System.Net.ServicePointManager.SecurityProtocol = (System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12)
        Catch ex As Exception
            MsgBox(ex.Message + " TLS Error", MsgBoxStyle.Critical, "แจ้งผลการทำงาน")
        End Try

        txtPath.Text = SaveDirectory
    End Sub

    Private Sub bttnCheckVersion_Click(sender As Object, e As EventArgs) Handles bttnCheckVersion.Click
        Try
            ' Arguments: no progress dialog, a 3000 ms timeout, and overwrite of any earlier
            ' Version.txt.
            My.Computer.Network.DownloadFile(UpdateServer & "Version.txt", Application.StartupPath & "\Version.txt", "", "", False, 3000, True)
            read_Version()
            bttnCheckVersion.Enabled = False
            bttnDownload.Enabled = True
            bttnDownload.Focus()
        Catch ex As Exception
            bttnDownload.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "แจ้งผลการทำงาน")
        End Try
    End Sub
    Sub read_Version()
        Try
            Dim SR As New StreamReader(Application.StartupPath & "\Version.txt", System.Text.Encoding.UTF8)
            ' ReadToEnd consumes the whole stream, so the body runs at most once; an empty file
            ' leaves strValue and NewVersion unchanged.
            While SR.Peek <> -1
                ' For example, "2.1,Pawn.exe,Data.dll" gives NewVersion "2.1" and the files
                ' Pawn.exe and Data.dll.
                strValue = SR.ReadToEnd.Split(",")
                NewVersion = strValue(0)
            End While
            SR.Close()
            SR = Nothing
            txtFileList.Text = "ไฟล์เวอร์ชั่น " & NewVersion
            For i As Integer = 1 To strValue.Length - 1
                txtFileList.Text &= vbNewLine & strValue(i)
            Next
            bttnCheckVersion.Text = " เวอร์ชั่นล่าสุด " & NewVersion
            bttnUpdate.Text = " อัพเดทเป็นเวอร์ชั่น " & NewVersion
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "แจ้งผลการทำงาน")
        End Try
    End Sub

    Private Sub bttnDownload_Click(sender As Object, e As EventArgs) Handles bttnDownload.Click
        Try
            ' Every path is checked before any folder is created or file fetched, so a name
            ' containing ".." or an absolute path aborts the whole download.
            If Not IsInsideFolder(Application.StartupPath, Application.StartupPath & "\" & NewVersion) Then Throw New InvalidDataException(NewVersion)
            For i As Integer = 1 To strValue.Length - 1
                If Not IsInsideFolder(Application.StartupPath & "\" & NewVersion, Application.StartupPath & "\" & NewVersion & "\" & strValue(i)) Then Throw New InvalidDataException(strValue(i))
            Next
            If Not Directory.Exists(Application.StartupPath & "\" & NewVersion) Then Directory.CreateDirectory(Application.StartupPath & "\" & NewVersion)
            bttnDownload.Text = "กำลังดาวน์โหลดไฟล์...ห้ามปิด!!!"
            bttnDownload.Refresh()
            txtFileList.Text &= vbNewLine & vbNewLine & "----------------------------" & vbNewLine & "ดาวน์โหลดไฟล์... "
            For i As Integer = 1 To strValue.Length - 1
                ' Server files are read from UpdateServer & version & "/" & name and mirrored
                ' under the local version folder.
                My.Computer.Network.DownloadFile(UpdateServer & NewVersion & "/" & strValue(i), Application.StartupPath & "\" & NewVersion & "\" & strValue(i), "", "", False, 3000, True)
                txtFileList.Text &= vbNewLine & strValue(i)
                txtFileList.SelectionStart = txtFileList.Text.Length
                txtFileList.ScrollToCaret()
            Next
            bttnDownload.Text = "ดาวน์โหลดเสร็จสมบูรณ์"
            bttnDownload.Enabled = False
            bttnUpdate.Enabled = True
            bttnUpdate.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "แจ้งผลการทำงาน")
        End Try
    End Sub

    Private Sub bttnUpdate_Click(sender As Object, e As EventArgs) Handles bttnUpdate.Click
        Try
            ' When the default folder is missing, the user is sent to browse; a valid choice there
            ' calls this handler again.
            If Not Directory.Exists(SaveDirectory) Then
                MsgBox("โปรแกรมไม่ได้ถูกติดตั้งไว้ที่ " & SaveDirectory & vbNewLine & vbNewLine & "โปรดเลือกที่อยู่ของโปรแกรมให้ถูกต้อง", MsgBoxStyle.Exclamation, "แจ้งผลการทำงาน")
                txtPath.Visible = True
                btnBrowsePath.Visible = True
                btnBrowsePath.PerformClick()
                Exit Sub
            End If

            If Not IsInsideFolder(Application.StartupPath, Application.StartupPath & "\" & NewVersion) Then Throw New InvalidDataException(NewVersion)
            For i As Integer = 1 To strValue.Length - 1
                ' Each name must resolve inside both the staging folder and the install folder, so
                ' a copy can neither read nor write outside them.
                If Not IsInsideFolder(Application.StartupPath & "\" & NewVersion, System.IO.Path.Combine(Application.StartupPath & "\" & NewVersion, strValue(i))) OrElse Not IsInsideFolder(SaveDirectory, System.IO.Path.Combine(SaveDirectory, strValue(i))) Then
                    Throw New InvalidDataException(strValue(i))
                End If
            Next

            bttnUpdate.Text = " กำลังอัพเดท...ห้ามปิด!!!"
            For i As Integer = 1 To strValue.Length - 1
                Dim SourceFile As String = System.IO.Path.Combine(Application.StartupPath & "\" & NewVersion, strValue(i))
                Dim DestinationFile As String = System.IO.Path.Combine(SaveDirectory, strValue(i))
                ' The last listed file is copied only when the destination lacks it, so an
                ' existing copy is kept.
                If i = strValue.Length - 1 Then
                    If File.Exists(DestinationFile) Then
                        Continue For
                    End If
                End If
                System.IO.File.Copy(SourceFile, DestinationFile, True)
            Next
            bttnUpdate.Text = " อัพเดทโปรแกรมเสร็จสมบูรณ์"
            bttnUpdate.Enabled = False
            Panel1.Visible = False
            txtPath.Visible = False
            btnBrowsePath.Visible = False
            ' Staging cleanup runs only after every copy succeeds; any exception skips it and
            ' leaves the downloaded files in place.
            Directory.Delete(Application.StartupPath & "\" & NewVersion, True)
            File.Delete(Application.StartupPath & "\Version.txt")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "แจ้งผลการทำงาน")
        End Try
    End Sub

    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal candidate As String) As Boolean
        ' A trailing separator is appended so that base "C:\App" matches "C:\App\x.dll" but not
        ' "C:\App2\x.dll".
        Dim basePath As String = System.IO.Path.GetFullPath(baseFolder).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
        Dim fullPath As String = System.IO.Path.GetFullPath(candidate)
        ' The comparison ignores case, matching Windows paths.
        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub btnBrowsePath_Click(sender As Object, e As EventArgs) Handles btnBrowsePath.Click
        ' A folder counts as an install only if it contains this file.
        Dim FileName As String = "\Pawn.exe"

        ' Browsing does nothing until the download step has enabled updating.
        If bttnUpdate.Enabled = False Then
            Exit Sub
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim FolderPath As String = FolderBrowserDialog1.SelectedPath
            txtPath.Text = FolderPath
            If File.Exists(FolderPath & FileName) Then
                SaveDirectory = FolderPath
                ' The chosen folder replaces SaveDirectory, and the update reruns against it.
                bttnUpdate.PerformClick()
            Else
                MsgBox("โปรแกรมไม่ได้ถูกติดตั้งไว้ที่ " & FolderPath & vbNewLine & vbNewLine & "โปรดเลือกที่อยู่ของโปรแกรมให้ถูกต้อง", MsgBoxStyle.Exclamation, "แจ้งผลการทำงาน")
                ' A wrong folder reopens the dialog, repeating until a valid folder is chosen or
                ' the dialog is cancelled.
                btnBrowsePath.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three step buttons: blue marks the current step and silver marks one
    ''' that is unavailable.
    ''' </summary>
    Private Sub bttnCheckVersion_EnabledChanged(sender As Object, e As EventArgs) Handles bttnCheckVersion.EnabledChanged, bttnDownload.EnabledChanged, bttnUpdate.EnabledChanged
        Dim btn As Button = DirectCast(sender, Button)

        If btn.Enabled Then
            btn.BackColor = Color.FromArgb(0, 90, 180)
        Else
            btn.BackColor = Color.Silver
        End If

    End Sub

End Class
