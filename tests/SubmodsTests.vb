Imports System.IO

''' <summary>The Submods page, opened from the main window.</summary>
Public Class SubmodsTests
    Inherits Spieltest

    ''' <summary>
    ''' An active pack has this name, and an inactive one has the same name with ".bak" appended.
    ''' </summary>
    Private Const Istari = "_____Istari-Submod1.0.2_b_Edain-Mod.big"
    Private Const Helden = "___a999_edain_heros3.0.big"

    Private Shared Function Seite() As Submods
        Hauptfenster().Button5.PerformClick()
        Return Programm.Forms.Submods
    End Function

    <Fact>
    Sub Oeffnen_folgt_den_gefundenen_Packs_und_der_gespeicherten_Wahl()
        Dim Submods = Seite()
        ' When neither pack is present, both checkboxes are disabled and Button2 is shown.
        Assert.False(Submods.CheckBox1.Enabled)
        Assert.False(Submods.CheckBox2.Enabled)
        Assert.True(Submods.Button2.Visible)
        Programm.Forms.Form1.Close()

        File.WriteAllText(Helden & ".bak", "")
        File.WriteAllText(Istari & ".bak", "")
        Setze("starter", "aktoderdeakt", "edain")
        Setze("starter", "Submod", "heroes")
        Submods = Seite()
        ' With both packs present, mod mode "edain" and a stored choice of "heroes", loading
        ' checks CheckBox2 and renames only the heroes pack back from .bak.
        Assert.True(Submods.CheckBox1.Enabled)
        Assert.True(Submods.CheckBox2.Enabled)
        Assert.False(Submods.Button2.Visible)
        Assert.True(Submods.CheckBox2.Checked)
        Assert.False(Submods.CheckBox1.Checked)
        Assert.True(File.Exists(Helden))
        Assert.True(File.Exists(Istari & ".bak"))
        Programm.Forms.Form1.Close()

        Setze("starter", "Submod", "none")
        Submods = Seite()
        ' When the stored choice is "none", loading leaves CheckBox2 unchecked, keeps the choice,
        ' and puts the heroes pack back under its .bak name.
        Assert.False(Submods.CheckBox2.Checked)
        Assert.Equal("none", Einstellung("starter", "Submod"))
        Assert.True(File.Exists(Helden & ".bak"))
        Assert.False(File.Exists(Helden))
    End Sub

    <Fact>
    Sub Ankreuzen_speichert_die_Wahl_und_holt_den_Pack_nur_bei_eingeschalteter_Mod_zurueck()
        File.WriteAllText(Istari & ".bak", "")
        File.WriteAllText(Helden & ".bak", "")
        Dim Submods = Seite()
        ' Button9 stores "original", so checking a box saves the choice but renames nothing.
        Programm.Forms.Form1.Button9.PerformClick()
        Submods.CheckBox2.Checked = True
        Assert.Equal("heroes", Einstellung("starter", "Submod"))
        Assert.True(File.Exists(Helden & ".bak"))

        Submods.CheckBox2.Checked = False
        Assert.Equal("none", Einstellung("starter", "Submod"))
        ' Once Button8 has stored "edain", checking the box again brings the heroes pack back.
        Programm.Forms.Form1.Button8.PerformClick()
        Submods.CheckBox2.Checked = True
        Assert.True(File.Exists(Helden))

        Submods.CheckBox1.Checked = True
        Assert.Equal("istari", Einstellung("starter", "Submod"))
        ' The two boxes exclude each other. Checking Istari unchecks heroes, stores "istari",
        ' activates the Istari pack and moves the heroes pack back to .bak.
        Assert.False(Submods.CheckBox2.Checked)
        Assert.True(File.Exists(Istari))
        Assert.True(File.Exists(Helden & ".bak"))

        Submods.CheckBox1.Checked = False
        Assert.Equal("none", Einstellung("starter", "Submod"))
        Assert.True(File.Exists(Istari & ".bak"))

        ' Both the active file and its .bak exist now. Checking keeps the active content "neu",
        ' and unchecking moves that content over the .bak file.
        File.WriteAllText(Helden, "neu")
        Submods.CheckBox2.Checked = True
        Assert.Equal("neu", File.ReadAllText(Helden))
        Assert.True(File.Exists(Helden & ".bak"))
        Submods.CheckBox2.Checked = False
        Assert.False(File.Exists(Helden))
        Assert.Equal("neu", File.ReadAllText(Helden & ".bak"))
    End Sub
End Class
