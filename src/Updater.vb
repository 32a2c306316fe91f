Option Compare Text
Imports System.IO
Imports System.Xml
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Public Class Updater

    ''' <summary>
    ''' ANSI variants of the kernel32 profile functions; the fixed-length String passed ByVal serves
    ''' as the buffer that the API fills.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads one INI value into a 1024-character buffer of spaces. If the key or file is missing,
    ''' the API copies strDefault instead, so Updater_Load gets "0".
    ''' </summary>
    Public Function INI_ReadValueFromFile( _
    ByVal strSection As String, _
    ByVal strKey As String, _
    ByVal strDefault As String, _
    ByVal strFile As String) As String

        Dim objReturnedString As String                                   'Deklaration des Rückgabe Strings
        Dim lngSize As Integer                                                   'Deklaration der Länge des Sektionsbuffers

        objReturnedString = Space$(1024)                                         'Deklaration der Größe des Rückgabe Strings
        lngSize = GetPrivateProfileString(strSection, strKey, strDefault, objReturnedString, objReturnedString.Length, strFile)  'lngSize ist die Länge des Rückgabewerts

        ' The API returns the number of characters copied, not counting the terminator. For a
        ' stored "12" it returns 2, so Substring(0, 2) drops the padding spaces.
        INI_ReadValueFromFile = objReturnedString.Substring(0, lngSize)          'Rückgabe vom String

    End Function

    ''' <summary>
    ''' Maps the API's zero/non-zero result onto False/True. No caller in this class uses it.
    ''' </summary>
    Public Function INI_WriteValueToFile( _
    ByVal strSection As String, _
    ByVal strKey As String, _
    ByVal strValue As String, _
    ByVal strFile As String) As Boolean           'Die Funktion liefert einen Wahrheitswert


        If (WritePrivateProfileString(strSection, strKey, strValue, strFile) = 0) Then      'Bei Mißerfolg liefert WritePrivateProfileString eine 0!
            INI_WriteValueToFile = False
        Else                                                                                'Bei Erfolg einen Wert ungleich 0
            INI_WriteValueToFile = True
        End If

    End Function

    ''' <summary>
    ''' Shared by Button1_Click, which starts the download, and the two handlers below, which report
    ''' its progress and completion.
    ''' </summary>
    Dim WithEvents WebC As New Net.WebClient

    Private Sub WebC_DownloadProgressChanged(ByVal sender As System.Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles WebC.DownloadProgressChanged
        ProgressBar2.Value = e.ProgressPercentage
        Label2.Text = CStr(ProgressBar2.Value)

    End Sub

    ''' <summary>
    ''' Runs once the async download ends. It launches the installer from the same path
    ''' Button1_Click saved it to.
    ''' </summary>
    Private Sub WebC_DownloadFileCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebC.DownloadFileCompleted

        ' A failed download is not run; the message is the one for an unreachable server.
        If e.Error IsNot Nothing Then
            MsgBox("Es konnte keine Verbindung zum Server hergestellt werden")
            Exit Sub
        End If
        ' Shell does not wait for the installer by default, so both forms close while it runs.
        Shell(Application.StartupPath & "\Downloads\edainswitcherinstaller.exe")
        Form1.Close()
        Close()

    End Sub
    ''' <summary>
    ''' Untyped flag written in Updater_Load and read in Button1_Click. It is True only when the
    ''' server lists a newer switcher version.
    ''' </summary>
    Dim UpdateVorhanden
    ''' <summary>
    ''' Pings the server, reads the version list, then compares it with the versions stored in
    ''' Einstellungen.ini. The form stays open only when a switcher update exists.
    ''' </summary>
    Private Sub Updater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PingErgebnis As Boolean = False

        Dim Switchversion As Integer
        Dim Edainversion As Integer

        Try
            PingErgebnis = My.Computer.Network.Ping("www.updateserver.example") 'Findet heraus ob der Server erreichbar ist
        Catch
            PingErgebnis = False
        End Try

        If PingErgebnis = True Then

            ' A version missing from the list stays 0 and counts as no update.
            Dim MyXmlDocument As New XmlDocument()
            ' A failed request or unreadable list counts as no connection.
            Try
                MyXmlDocument.Load("http://updateserver.example/updates/edain2/switcher/edswitcher.xml")
            Catch
                PingErgebnis = False
            End Try
            Dim MyXmlNodeReader As New XmlNodeReader(MyXmlDocument)
            ' Visits every node. Nodes without a version attribute return Nothing, which matches
            ' neither string. Option Compare Text makes the match case-insensitive, so "Edain"
            ' also counts.
            While MyXmlNodeReader.Read
                If MyXmlNodeReader.GetAttribute("version") = "edain" Then
                    ' The attribute string is converted implicitly to Integer. For
                    ' AktuelleVersionEdain="7", Edainversion becomes 7.
                    Edainversion = MyXmlNodeReader.GetAttribute("AktuelleVersionEdain")
                End If

                If MyXmlNodeReader.GetAttribute("version") = "switcher" Then
                    Switchversion = MyXmlNodeReader.GetAttribute("AktuelleVersionSwitcher")
                End If
            End While

        End If

        ' Close does not leave this method. The comparisons below still run, with the server
        ' versions left at 0 when the list was not read.
        If PingErgebnis = False Then
            MsgBox("Es konnte keine Verbindung zum Server hergestellt werden")
            Close()
        End If
        ' The INI path is relative to the current directory, not the startup path. A stored
        ' AktuelleVersion=3 against a server value of 4 gives 3 < 4, so an update is reported.
        Dim SwitchversionAktuell As Integer = INI_ReadValueFromFile("Switcher", "AktuelleVersion", "0", ".\Einstellungen.ini")
        Dim EdainversionAktuell As Integer = INI_ReadValueFromFile("Edain", "AktuelleVersion", "0", ".\Einstellungen.ini")

        If EdainversionAktuell < Edainversion Then
            MsgBox("Es ist ein Update für die Edain Mod verfügbar")
            ' A mod update only opens the download page in the browser; nothing is downloaded
            ' here.
            System.Diagnostics.Process.Start("http://updateserver.example/?lang=de&path=dledain2&file=edain2mod#kopf")
        End If
        If SwitchversionAktuell < Switchversion Then
            UpdateVorhanden = True
        ElseIf PingErgebnis = False Then

            Close()

        Else
            UpdateVorhanden = False
            Close()
        End If
    End Sub


    ''' <summary>
    ''' Disabling the button keeps a second click from starting another download while WebC is busy;
    ''' a WebClient cannot run two at once.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        If UpdateVorhanden = True Then
            ' The folder must exist beforehand, because the download writes its file into it
            ' directly.
            If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Downloads") = False Then
                MkDir(Application.StartupPath & "\Downloads")
            End If


            WebC.DownloadFileAsync(New Uri("http://updateserver.example/updates/edain2/switcher/edainswitcherinstaller.exe"), Application.StartupPath & "\Downloads\edainswitcherinstaller.exe")
        End If
    End Sub
End Class
