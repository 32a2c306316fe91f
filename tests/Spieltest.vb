Imports System.IO

''' <summary>
''' Each test runs in a new game folder, the current directory, that holds the recorder stand-in
''' under the names of the programs the launcher starts there. The windows a test leaves open are
''' closed after it.
''' </summary>
Public MustInherit Class Spieltest
    Implements IDisposable

    Protected ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>Reads and writes Einstellungen.ini through a dialog's own INI functions.</summary>
    Protected ReadOnly Ini As New Kampagne

    Sub New()
        Directory.CreateDirectory(Ordner)
        Environment.CurrentDirectory = Ordner
        For Each Name In {"lotrbfme2ep1.exe", "uninstalleredain.exe"}
            Recorder(Name)
        Next
    End Sub

    Protected Shared Sub Recorder(ByVal Ziel As String)
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Spieltest).Assembly.Location), "Recorder.exe"), Ziel)
    End Sub

    Protected Function Einstellung(ByVal Abschnitt As String, ByVal Schluessel As String) As String
        Return Ini.INI_ReadValueFromFile(Abschnitt, Schluessel, "", ".\Einstellungen.ini")
    End Function

    Protected Sub Setze(ByVal Abschnitt As String, ByVal Schluessel As String, ByVal Wert As String)
        Ini.INI_WriteValueToFile(Abschnitt, Schluessel, Wert, ".\Einstellungen.ini")
    End Sub

    ''' <summary>The recorder's lines: program path, arguments and working folder, tab-separated.</summary>
    Protected Shared Function Aufrufe() As String()
        If Not File.Exists("aufrufe.log") Then Return New String() {}
        Return File.ReadAllLines("aufrufe.log")
    End Function

    ''' <summary>The main window as the program creates it, shown.</summary>
    Protected Shared Function Hauptfenster() As Form1
        Programm.Forms.Form1.Show()
        Return Programm.Forms.Form1
    End Function

    Protected Shared Sub WarteBis(ByVal Bedingung As Func(Of Boolean))
        Dim Ende = Date.Now.AddSeconds(30)
        Do Until Bedingung() OrElse Date.Now > Ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(Bedingung())
    End Sub

    ''' <summary>
    ''' Every message box and InputBox that opens is answered with OK, the InputBox with Eingabe,
    ''' and its caption kept, so that no test waits on a dialog.
    ''' </summary>
    Private WithEvents Uhr As New Timer With {.Interval = 50, .Enabled = True}
    Private ReadOnly Dialoge As New List(Of String)
    Private Eingabe As String = ""

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Uhr.Tick
        Dim Dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Modal)
        If Dialog Is Nothing Then Return
        Dialoge.Add(Dialog.Text)
        For Each Feld In Dialog.Controls.OfType(Of TextBox)()
            Feld.Text = Eingabe
        Next
        Dialog.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
    End Sub

    ''' <summary>The captions of the dialogs that opened while Aktion ran.</summary>
    Protected Function Beantwortet(ByVal Aktion As Action, Optional ByVal Eingabe As String = "") As List(Of String)
        Me.Eingabe = Eingabe
        Dim Vorher = Dialoge.Count
        Aktion()
        Return Dialoge.Skip(Vorher).ToList()
    End Function

    ''' <summary>Runs Aktion while the stand-in hosts' names do not resolve.</summary>
    Protected Shared Sub Offline(ByVal Aktion As Action)
        Dim Hosts = File.ReadAllText("/etc/hosts")
        File.WriteAllLines("/etc/hosts", Hosts.Split(ChrW(10)).Where(Function(Zeile) Not Zeile.Contains(".example")))
        Try
            Aktion()
        Finally
            File.WriteAllText("/etc/hosts", Hosts)
        End Try
    End Sub

    ''' <summary>Lets the windows work for two seconds, long enough for a stand-in download to end.</summary>
    Protected Shared Sub Pause()
        Dim Ende = Date.Now.AddSeconds(2)
        WarteBis(Function() Date.Now > Ende)
    End Sub

    ''' <summary>Runs Aktion while the web stand-in serves Inhalt as Datei, or nothing when Inhalt is Nothing.</summary>
    Protected Shared Sub Serviert(ByVal Datei As String, ByVal Inhalt As String, ByVal Aktion As Action)
        Dim Pfad = Path.Combine(Path.GetDirectoryName(GetType(Spieltest).Assembly.Location), "..", "..", "..", "..", "stubs", "web", Datei)
        Dim Vorher = File.ReadAllBytes(Pfad)
        If Inhalt Is Nothing Then File.Delete(Pfad) Else File.WriteAllText(Pfad, Inhalt)
        Try
            Aktion()
        Finally
            File.WriteAllBytes(Pfad, Vorher)
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Dispose()
        For Each Fenster In Application.OpenForms.Cast(Of Form)().ToList()
            Fenster.Dispose()
        Next
    End Sub
End Class
