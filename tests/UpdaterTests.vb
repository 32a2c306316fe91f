Imports System.IO

''' <summary>The Updater window, opened from the main window.</summary>
Public Class UpdaterTests
    Inherits Spieltest

    ''' <summary>
    ''' Opens the Updater with the given launcher version installed, or none stored when Nothing. The
    ''' installed mod version is above the server's, because a newer one opens a web page, which Mono
    ''' cannot.
    ''' </summary>
    Private Function Updater(ByVal Launcherversion As String) As Updater
        ' A stored mod version of "1000" is above the one the server lists in these tests.
        If Launcherversion IsNot Nothing Then Setze("Switcher", "AktuelleVersion", Launcherversion)
        Setze("Edain", "AktuelleVersion", "1000")
        ' The instance is taken before the click, so the test still holds it if the window closes
        ' itself during its Load.
        Dim Fenster = Programm.Forms.Updater
        Hauptfenster().Button7.PerformClick()
        Return Fenster
    End Function

    <Fact>
    Sub Pruefen_bleibt_nur_bei_neuerem_Launcher_offen_und_meldet_fehlende_Verbindung()
        Dim Fenster = Updater(Nothing)
        ' The window stays open when no launcher version is stored, and also for "1".
        Assert.True(Fenster.Visible)
        Fenster.Close()

        Fenster = Updater("1")
        Assert.True(Fenster.Visible)
        Fenster.Close()

        ' With "1000" stored, the check finds nothing newer and the window closes itself.
        Assert.True(Updater("1000").IsDisposed)

        ' Offline, exactly one message box appears and the window closes.
        Assert.Single(Beantwortet(Sub() Offline(Sub() Fenster = Updater("1"))))
        Assert.True(Fenster.IsDisposed)

        Dim Liste = "updates/edain2/switcher/edswitcher.xml"
        ' A list with only an edain entry closes the window without a message. The unterminated
        ' "<versionen>" brings exactly one message box and also closes it.
        Serviert(Liste, "<versionen><datei version=""edain"" AktuelleVersionEdain=""1"" /></versionen>", Sub() Assert.True(Updater("1").IsDisposed))
        Assert.Single(Beantwortet(Sub() Serviert(Liste, "<versionen>", Sub() Fenster = Updater("1"))))
        Assert.True(Fenster.IsDisposed)
    End Sub

    <Fact>
    Sub Update_laedt_den_Installer_mit_Fortschritt_startet_ihn_und_beendet_das_Programm_nur_wenn_er_ankam()
        Dim Installer = Application.StartupPath & "\Downloads\edainswitcherinstaller.exe"
        Dim Fenster = Updater("1")
        ' When the installer is missing from the server, one message appears, nothing is started
        ' and the Updater stays open.
        Assert.Single(Beantwortet(Sub() Serviert("updates/edain2/switcher/edainswitcherinstaller.exe", Nothing, Sub()
            Fenster.Button1.PerformClick()
            Pause()
        End Sub)))
        Assert.Empty(Aufrufe())
        Assert.True(Fenster.Visible)
        Fenster.Close()

        ' Removes any installer left in Downloads, so the next check rests on a fresh download.
        File.Delete(Installer.Replace("\", "/"))
        Fenster = Updater("1")
        Dim Haupt = Programm.Forms.Form1
        Fenster.Button1.PerformClick()
        WarteBis(Function() Aufrufe().Length = 1)
        Assert.Equal(Installer & vbTab & vbTab & Ordner, Aufrufe()(0))
        ' After the download, the progress label must read "100". The installer must start with no
        ' arguments in the game folder, and both the main window and the Updater must close.
        Assert.Equal("100", Fenster.Label2.Text)
        Assert.True(Haupt.IsDisposed)
        Assert.True(Fenster.IsDisposed)
    End Sub
End Class
