Imports System.IO

''' <summary>The profile rules the dialogs rest on, through a dialog's own INI functions.</summary>
Public Class IniTests
    Inherits Spieltest

    <Fact>
    Sub Lesen_gibt_ohne_Datei_Abschnitt_oder_Schluessel_den_Vorgabewert()
        Assert.Equal("vorgabe", Ini.INI_ReadValueFromFile("starter", "Submod", "vorgabe", ".\Einstellungen.ini"))
        File.WriteAllText("Einstellungen.ini", "[tools]" & vbCrLf & "fenstermodus=on" & vbCrLf)
        Assert.Equal("vorgabe", Ini.INI_ReadValueFromFile("starter", "fenstermodus", "vorgabe", ".\Einstellungen.ini"))
        Assert.Equal("", Ini.INI_ReadValueFromFile("tools", "Submod", "", ".\Einstellungen.ini"))
    End Sub

    <Fact>
    Sub Schreiben_legt_Datei_und_Abschnitt_an_und_ersetzt_den_Wert()
        Assert.True(Ini.INI_WriteValueToFile("starter", "Levelaktiviert", "Level1", ".\Einstellungen.ini"))
        Setze("tools", "fenstermodus", "on")
        Setze("starter", "Level2", "true")
        Setze("starter", "Levelaktiviert", "Level2")
        Assert.Equal(New String() {"[starter]", "Levelaktiviert=Level2", "Level2=true", "[tools]", "fenstermodus=on"},
                     File.ReadAllLines("Einstellungen.ini"))
    End Sub

    <Fact>
    Sub Namen_gelten_in_jeder_Schreibung_Werte_ohne_Raender_und_hoechstens_1023_Zeichen()
        File.WriteAllText("Einstellungen.ini", "[Switcher]" & vbCrLf & " AktuelleVersion = 3 " & vbCrLf)
        Assert.Equal("3", Einstellung("switcher", "aktuelleversion"))
        Setze("SWITCHER", "AKTUELLEVERSION", New String("x"c, 1500))
        Assert.Equal(New String("x"c, 1023), Einstellung("Switcher", "AktuelleVersion"))
        Assert.Equal(2, File.ReadAllLines("Einstellungen.ini").Length)
    End Sub
End Class
