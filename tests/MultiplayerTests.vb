Imports System.IO
Imports Microsoft.Win32

''' <summary>The Multiplayer page, opened from the main window.</summary>
Public Class MultiplayerTests
    Inherits Spieltest

    Private Const Tunngle = "SOFTWARE\Tunngle.net\Tunngle"

    Sub New()
        ' CreateSubKey opens or creates each key, and DeleteValue with False ignores a missing
        ' value. Each test therefore starts with no Tunngle folder under either registry view.
        For Each Schluessel In {Tunngle, "SOFTWARE\Wow6432Node\Tunngle.net\Tunngle"}
            Registry.LocalMachine.CreateSubKey(Schluessel).DeleteValue("Directory", False)
        Next
    End Sub

    Private Shared Function Seite() As Mutiplayer
        Hauptfenster().Button4.PerformClick()
        Return Programm.Forms.Mutiplayer
    End Function

    <Fact>
    Sub Oeffnen_bietet_den_Start_nur_bei_eingetragenem_Tunngle_sonst_den_Download()
        Dim Mehrspieler = Seite()
        ' With no Directory value, the start button is disabled and the download button is
        ' enabled.
        Assert.False(Mehrspieler.Button1.Enabled)
        Assert.True(Mehrspieler.Button2.Enabled)
        ' Closing the main window makes the next Seite call create the windows again, so the
        ' page's Load reads the registry anew.
        Programm.Forms.Form1.Close()

        ' A Directory under Wow6432Node alone is enough to enable the start button.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Wow6432Node\Tunngle.net\Tunngle").SetValue("Directory", Ordner)
        Mehrspieler = Seite()
        Assert.True(Mehrspieler.Button1.Enabled)
        Assert.False(Mehrspieler.Button2.Enabled)
    End Sub

    <Fact>
    Sub Tunngle_starten_ruft_den_Launcher_mit_dem_Netzwerk_der_Mod()
        Directory.CreateDirectory("Tunngle")
        ' The recorder copy serves as Launcher.exe inside the registered folder.
        Recorder(Path.Combine("Tunngle", "Launcher.exe"))
        Registry.LocalMachine.CreateSubKey(Tunngle).SetValue("Directory", Path.Combine(Ordner, "Tunngle"))
        Seite().Button1.PerformClick()
        ' The launcher start is not waited on, so the test polls the log until its single line
        ' appears.
        WarteBis(Function() Aufrufe().Length = 1)
        Assert.Equal(Path.Combine(Ordner, "Tunngle") & "\Launcher.exe" & vbTab &
                     "JoinNetForce Der Herr der Ringe: Die Schlacht um Mittelerde 2 - Edain Mod" & vbTab & Ordner, Aufrufe()(0))
    End Sub

    <Fact>
    Sub Spielerzahl_kommt_von_der_Fanseite_und_fehlt_ohne_Verbindung_oder_Datei()
        Dim Mehrspieler = Seite()
        ' The player count arrives asynchronously. The label only starts with "User" once the
        ' count has been read.
        WarteBis(Function() Mehrspieler.Label2.Text.StartsWith("User"))
        Assert.Matches("^User im Tunngle Netzwerk: \d+$", Mehrspieler.Label2.Text)
        ' The count is kept in Downloads\UserOnline.txt beside the program.
        Dim Datei = Path.Combine(Application.StartupPath, "Downloads", "UserOnline.txt")
        Dim Zahl = File.ReadAllText(Datei)
        Programm.Forms.Form1.Close()

        Offline(Sub() Mehrspieler = Seite())
        ' Offline, the label keeps its default prefix, and the file kept from the previous run is
        ' not overwritten.
        Assert.Equal("Spieler im Tunngle Netzwerk: ", Mehrspieler.Label2.Text)
        Assert.Equal(Zahl, File.ReadAllText(Datei))
        Programm.Forms.Form1.Close()

        ' The server lacks the count file here. Pause gives the download two seconds to finish
        ' before the label is checked.
        Serviert("php/tunngle.txt", Nothing, Sub()
            Mehrspieler = Seite()
            Pause()
        End Sub)
        Assert.Equal("Spieler im Tunngle Netzwerk: ", Mehrspieler.Label2.Text)
    End Sub
End Class
