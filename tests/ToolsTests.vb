Imports System.IO
Imports Microsoft.Win32

''' <summary>The Tools page, opened from the main window.</summary>
Public Class ToolsTests
    Inherits Spieltest

    ''' <summary>
    ''' UserDataLeafName under this key names the folder in ApplicationData that holds options.ini.
    ''' </summary>
    Private Const Spiel = "HKEY_LOCAL_MACHINE\SOFTWARE\Electronic Arts\Electronic Arts\The Lord of the Rings, The Rise of the Witch-king"
    Private ReadOnly Optionen As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Launcher Testdaten", "options.ini")

    Sub New()
        Registry.SetValue(Spiel, "UserDataLeafName", "Launcher Testdaten")
        Directory.CreateDirectory(Path.GetDirectoryName(Optionen))
        ' Lines are written with spaces around "=", and the resolution's two numbers are separated
        ' by a space.
        File.WriteAllLines(Optionen, {"AudioLOD = High", "Resolution = 1280 1024", "HasSeenLogoMovies = yes"})
    End Sub

    Private Shared Function Seite() As Tools
        Hauptfenster().Button6.PerformClick()
        Return Programm.Forms.Tools
    End Function

    <Fact>
    Sub Oeffnen_zeigt_die_Aufloesung_aus_options_ini_auch_bei_Ordnernamen_unter_Wow6432Node()
        ' The "1280 1024" value is shown in the ComboBox as "1280*1024".
        Assert.Equal("1280*1024", Seite().ComboBox1.Text)
        Programm.Forms.Form1.Close()

        Registry.SetValue(Spiel, "UserDataLeafName", "")
        ' The plain key's name is now empty and only the Wow6432Node key names the folder. The
        ' line now has no spaces around "=", and it must still be parsed.
        Registry.SetValue(Spiel.Replace("SOFTWARE\", "SOFTWARE\Wow6432Node\"), "UserDataLeafName", "Launcher Testdaten")
        File.WriteAllLines(Optionen, {"Resolution=800 600"})
        Assert.Equal("800*600", Seite().ComboBox1.Text)
    End Sub

    <Fact>
    Sub Aufloesung_waehlen_ersetzt_ihre_Zeile_in_options_ini_und_laesst_eine_fehlende_Datei_fehlen()
        Seite().ComboBox1.SelectedIndex = 9
        ' Index 9 stands for 1920*1080. The old Resolution line is removed and a new one is
        ' appended at the end, while the other lines keep their order.
        Assert.Equal(New String() {"AudioLOD = High", "HasSeenLogoMovies = yes", "Resolution = 1920 1080"}, File.ReadAllLines(Optionen))
        Programm.Forms.Form1.Close()

        File.Delete(Optionen)
        Seite().ComboBox1.SelectedIndex = 9
        ' When options.ini is missing, choosing a resolution creates no file.
        Assert.False(File.Exists(Optionen))
    End Sub

    <Fact>
    Sub Fenstermodus_wird_gespeichert_und_beim_naechsten_Oeffnen_gezeigt()
        Dim Tools = Seite()
        ' CheckBox1 writes "on" or "off" to fenstermodus in the tools section, which Form1's start
        ' button reads to add "-win".
        Tools.CheckBox1.Checked = True
        Assert.Equal("on", Einstellung("tools", "fenstermodus"))
        Tools.CheckBox1.Checked = False
        Assert.Equal("off", Einstellung("tools", "fenstermodus"))
        Tools.CheckBox1.Checked = True
        Programm.Forms.Form1.Close()
        ' Reopening the page after the main window closed must restore the checkbox from the
        ' stored "on".
        Assert.True(Seite().CheckBox1.Checked)
    End Sub

    <Fact>
    Sub Deinstallieren_startet_den_Deinstaller_und_schliesst_das_Hauptfenster()
        Dim Fenster = Hauptfenster()
        Fenster.Button6.PerformClick()
        ' Button3 must close the main window at once and start the uninstaller with no arguments
        ' in the game folder. The start is not waited on, so the log is polled.
        Programm.Forms.Tools.Button3.PerformClick()
        Assert.True(Fenster.IsDisposed)
        WarteBis(Function() Aufrufe().Length = 1)
        Assert.Equal(Path.Combine(Ordner, "uninstalleredain.exe") & vbTab & vbTab & Ordner, Aufrufe()(0))
    End Sub
End Class
