Imports System.IO

''' <summary>The campaign window, opened from the main window.</summary>
Public Class KampagneTests
    Inherits Spieltest

    ''' <summary>
    ''' The order of the twelve names matches the ComboBox. Index i is mission "Level" &amp; (i +
    ''' 1), so index 2 is Level3 and index 4 is Level5.
    ''' </summary>
    Private Shared ReadOnly Archive As String() = {"_EREBOR_EXODUS", "_IRON_HILLS", "_MIRKWOOD", "_HIGH_PASS", "_DUNLAND_RAID", "_MORIA_WALK",
                                                   "_ERED_MITHRIN", "_FRAMSBURG", "_GUNDABAD", "_PASS_CAPTURER", "_GOBLIN_TOWN", "_AZANULBIZAR"}

    Sub New()
        For Each Name In Archive
            ' Each test starts with every archive inactive, under its .big.bak name.
            File.WriteAllText(Name & ".big.bak", "")
        Next
    End Sub

    ''' <summary>The name each archive has now.</summary>
    Private Shared Function Zustand() As String()
        ' Reports .big when that file exists and .big.bak otherwise, without checking that the
        ' .bak file exists.
        Return Archive.Select(Function(A) If(File.Exists(A & ".big"), A & ".big", A & ".big.bak")).ToArray()
    End Function

    ''' <summary>The names when mission Index is the active one.</summary>
    Private Shared Function Mission(ByVal Index As Integer) As String()
        ' Uses the indexed Select overload. For example, Mission(2) names only "_MIRKWOOD.big" as
        ' active and leaves the other eleven as .big.bak.
        Return Archive.Select(Function(A, I) If(I = Index, A & ".big", A & ".big.bak")).ToArray()
    End Function

    Private Shared Function Kampagne() As Kampagne
        Hauptfenster().Button2.PerformClick()
        Return Programm.Forms.Kampagne
    End Function

    <Fact>
    Sub Mission_waehlen_aktiviert_eine_freigeschaltete_und_verweigert_eine_gesperrte()
        ' Only Level3 is unlocked. With no stored Levelaktiviert, opening the window activates
        ' mission 0 and stores "Level1".
        Setze("starter", "Level3", "true")
        Dim Fenster = Kampagne()
        Assert.Equal(Mission(0), Zustand())
        Assert.Equal("Level1", Einstellung("starter", "Levelaktiviert"))

        Fenster.ComboBox1.SelectedIndex = 2
        Assert.Equal(Mission(2), Zustand())
        Assert.Equal("Level3", Einstellung("starter", "Levelaktiviert"))

        ' Index 1 is Level2, which is still locked. Choosing it opens a "Fehler!" box and leaves
        ' both the archives and the stored mission as they were.
        Assert.Equal(New String() {"Fehler!"}, Beantwortet(Sub() Fenster.ComboBox1.SelectedIndex = 1))
        Assert.Equal(Mission(2), Zustand())
        Assert.Equal("Level3", Einstellung("starter", "Levelaktiviert"))
    End Sub

    <Fact>
    Sub Passwort_schaltet_eine_Mission_frei_ein_falsches_wird_abgelehnt_ein_leeres_tut_nichts()
        Dim Fenster = Kampagne()
        ' Beantwortet types the password into the InputBox captioned "Passwort". The correct word
        ' brings an "Erfolg" box and unlocks Level2 only.
        Assert.Equal(New String() {"Passwort", "Erfolg"}, Beantwortet(AddressOf Fenster.Button1.PerformClick, "drachenblut"))
        Assert.Equal("true", Einstellung("starter", "Level2"))
        Assert.Equal("", Einstellung("starter", "Level3"))

        Dim Vorher = File.ReadAllText("Einstellungen.ini")
        ' A wrong word, which here differs only in case and punctuation, brings a "Fehler" box. An
        ' empty answer brings no second box, and the file text stays byte-for-byte the same.
        Assert.Equal(New String() {"Passwort", "Fehler"}, Beantwortet(AddressOf Fenster.Button1.PerformClick, "Drachenblut!"))
        Assert.Equal(New String() {"Passwort"}, Beantwortet(AddressOf Fenster.Button1.PerformClick, ""))
        Assert.Equal(Vorher, File.ReadAllText("Einstellungen.ini"))
    End Sub

    <Fact>
    Sub Bla_schaltet_alle_frei_reset_sperrt_alle_und_beide_kehren_zur_ersten_Mission_zurueck()
        Setze("starter", "Level12", "true")
        Dim Fenster = Kampagne()
        Fenster.ComboBox1.SelectedIndex = 11
        Beantwortet(AddressOf Fenster.Button1.PerformClick, "bla")
        ' Enumerable.Range(2, 11) yields 2 to 12, so "bla" must set all eleven keys Level2 to
        ' Level12 and move the active archive back to mission 0.
        Assert.All(Enumerable.Range(2, 11), Sub(N) Assert.Equal("true", Einstellung("starter", "Level" & N)))
        Assert.Equal(Mission(0), Zustand())

        Fenster.ComboBox1.SelectedIndex = 11
        Beantwortet(AddressOf Fenster.Button1.PerformClick, "reset")
        ' "reset" writes "false" to the same eleven keys and, as with "bla", activates mission 0
        ' and stores "Level1".
        Assert.All(Enumerable.Range(2, 11), Sub(N) Assert.Equal("false", Einstellung("starter", "Level" & N)))
        Assert.Equal(Mission(0), Zustand())
        Assert.Equal("Level1", Einstellung("starter", "Levelaktiviert"))
    End Sub

    <Fact>
    Sub Oeffnen_wendet_die_gespeicherte_Mission_wieder_an_und_verweigert_eine_gesperrte()
        Setze("starter", "Level5", "true")
        Setze("starter", "Levelaktiviert", "Level5")
        ' A stray active Erebor archive must be renamed back while the stored Level5 is applied.
        ' Mission(4) requires exactly one active archive.
        File.Move("_EREBOR_EXODUS.big.bak", "_EREBOR_EXODUS.big")
        Assert.Equal(4, Kampagne().ComboBox1.SelectedIndex)
        Assert.Equal(Mission(4), Zustand())

        Programm.Forms.Kampagne.Close()
        Setze("starter", "Levelaktiviert", "Level6")
        ' Reopening with the stored mission pointing at locked Level6 shows "Fehler!" during load
        ' and leaves the archives as mission 4 had them.
        Assert.Equal(New String() {"Fehler!"}, Beantwortet(Sub() Kampagne()))
        Assert.Equal(Mission(4), Zustand())
    End Sub
End Class
