' Finds the Tunngle install directory in the registry and enables either the launch button or the
' Tunngle download-page button. The directory it finds is kept in InstallPathTunngle for Button1.
' If a ping succeeds, Load starts an asynchronous download of a text file, and
' WebC_DownloadFileCompleted shows that file's content in Label2. The other buttons only open web
' pages.
Option Compare Text
Imports Microsoft.Win32
Public Class Mutiplayer
    ''' <summary>
    ''' Untyped, so it holds whatever Registry.GetValue returns; Nothing and "" both count as "not
    ''' installed".
    ''' </summary>
    Dim InstallPathTunngle
    ''' <summary>
    ''' WithEvents is what routes DownloadFileCompleted to the handler below.
    ''' </summary>
    Private WithEvents WebC As New Net.WebClient

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start("http://www.tunngle.net/index.php?l=en&pg=downloads")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        System.Diagnostics.Process.Start("http://forum.fanproject.example/index.php/topic,5842.0.html")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The path is wrapped in quotes so a directory with spaces still reaches Launcher.exe as
        ' one argument.
        Shell("""" & InstallPathTunngle & "\Launcher.exe"" JoinNetForce Der Herr der Ringe: Die Schlacht um Mittelerde 2 - Edain Mod")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        System.Diagnostics.Process.Start("http://forum.fanproject.example/index.php/topic,5843.0.html")
    End Sub

    Private Sub Mutiplayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both start disabled so that exactly one of them is enabled by the check below.
        Button1.Enabled = False
        Button2.Enabled = False

        If Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Tunngle.net\Tunngle", "Directory", "") = "" Then
            If Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Tunngle.net\Tunngle", "Directory", "") = "" Then

            End If
        Else
            InstallPathTunngle = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Tunngle.net\Tunngle", "Directory", "")
        End If

        ' Registry.GetValue returns Nothing when the key is missing, and Nothing = "" is True in
        ' Visual Basic, so a missing key also falls through to the Wow6432Node lookup.
        InstallPathTunngle = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Tunngle.net\Tunngle", "Directory", "")
        If InstallPathTunngle = "" Then
            InstallPathTunngle = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Tunngle.net\Tunngle", "Directory", "")
        End If

        ' Example: no native key and Wow6432Node holding "C:\Tunngle" enables Button1; both absent
        ' enables Button2.
        If Not InstallPathTunngle = "" Then
            Button1.Enabled = True
        Else
            Button2.Enabled = True
        End If

        ' A failed ping or any exception counts as offline, so nothing is downloaded.
        Dim VerbindungsTest As Boolean = False
        Try
            VerbindungsTest = My.Computer.Network.Ping("www.fanproject.example")
        Catch ex As Exception
            VerbindungsTest = False
        End Try

        If VerbindungsTest Then
            If Not My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\" & "Downloads") Then
                MkDir(Application.StartupPath & "\" & "Downloads")
            End If

            If System.IO.File.Exists(Application.StartupPath & "\" & "Downloads" & "\" & "UserOnline.txt") = True Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\" & "Downloads\UserOnline.txt")
            End If
            ' Returns at once; the completion handler reads the file from this same path.
            WebC.DownloadFileAsync(New System.Uri("http://fanproject.example/php/tunngle.txt"), Application.StartupPath & "\" & "Downloads" & "\" & "UserOnline.txt")

        End If
    End Sub
    ''' <summary>
    ''' This runs on the UI thread because the download was started there, so Label2 can be set
    ''' directly.
    ''' A failed download leaves Label2 with its designer text, as when offline.
    ''' </summary>
    Private Sub WebC_DownloadFileCompleted(ByVal sender As Object, _
                                               ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebC.DownloadFileCompleted

        If e.Error IsNot Nothing Then Exit Sub
        ' The whole file text is shown as the count, unparsed.
        Dim Count As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\" & "Downloads" & "\" & "UserOnline.txt")

        Label2.Text = "User im Tunngle Netzwerk: " & Count
    End Sub
End Class
