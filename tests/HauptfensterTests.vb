''' <summary>The start and the main window.</summary>
Public Class HauptfensterTests
    Inherits Spieltest

    <Fact>
    Sub Start_zeigt_den_Splash_und_danach_das_Hauptfenster()
        ' Gesehen keeps each visible form's name once, in the order it first appeared. A Tick that
        ' sees {SplashScreen3}, then {SplashScreen3, Form1}, then {Form1} yields ["SplashScreen3",
        ' "Form1"].
        Dim Gesehen As New List(Of String)
        ' The timer ticks inside the message loop that Application.Run pumps, so it samples the
        ' open forms while the start sequence runs.
        Dim Uhr As New Timer With {.Interval = 50}
        AddHandler Uhr.Tick, Sub()
                                 Dim Sichtbar = Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Visible).Select(Function(F) F.Name).ToList()
                                 Gesehen.AddRange(Sichtbar.Except(Gesehen).ToList())
                                 ' Closing the main window once it is the only visible form is
                                 ' what lets Run return. Without it the test would never reach its
                                 ' assertion.
                                 If Sichtbar.SequenceEqual({"Form1"}) Then Programm.Forms.Form1.Close()
                             End Sub
        Uhr.Start()
        Programm.Application.Run(New String() {})
        Uhr.Dispose()
        Assert.Equal(New String() {"SplashScreen3", "Form1"}, Gesehen)
    End Sub

    <Fact>
    Sub Seiten_erscheinen_einzeln_im_Panel_und_Kampagne_als_eigenes_Fenster()
        Dim Fenster = Hauptfenster()
        Fenster.Button5.PerformClick()
        ' SeiteZeigen sets TopLevel to False and adds the page to Panel1. Assert.Single makes sure
        ' the panel holds exactly one control.
        Dim Submods = Assert.IsType(Of Submods)(Assert.Single(Fenster.Panel1.Controls.Cast(Of Control)()))
        Assert.False(Submods.TopLevel)
        Assert.True(Submods.Visible)

        Fenster.Button4.PerformClick()
        Assert.IsType(Of Mutiplayer)(Assert.Single(Fenster.Panel1.Controls.Cast(Of Control)()))
        ' SeiteZeigen disposes the page already in Panel1 when a different page is added, so a
        ' later opening of Submods runs its Load again.
        Assert.True(Submods.IsDisposed)

        ' Kampagne is opened with Show rather than SeiteZeigen, so it stays a top-level window of
        ' its own.
        Fenster.Button2.PerformClick()
        Assert.True(Programm.Forms.Kampagne.TopLevel)
        Assert.True(Programm.Forms.Kampagne.Visible)
    End Sub

    <Fact>
    Sub Modschalter_schreibt_aktoderdeakt()
        Dim Fenster = Hauptfenster()
        Fenster.Button8.PerformClick()
        Assert.Equal("edain", Einstellung("starter", "aktoderdeakt"))
        Fenster.Button9.PerformClick()
        ' Button9 writes "original". The test only requires a value that is non-empty and is not
        ' "edain", the value the Submods page acts on.
        Assert.NotEqual("edain", Einstellung("starter", "aktoderdeakt"))
        Assert.NotEqual("", Einstellung("starter", "aktoderdeakt"))
    End Sub

    <Fact>
    Sub Spielstart_ruft_das_Spiel_im_Spielordner_und_mit_win_im_Fenstermodus()
        Dim Fenster = Hauptfenster()
        Dim Bild = Programm.Forms.Form2
        Dim Gezeigt = False
        ' Form2 is closed inside the click handler before PerformClick returns, so the handler
        ' records whether Visible was ever true.
        AddHandler Bild.VisibleChanged, Sub() Gezeigt = Gezeigt Or Bild.Visible
        Fenster.Button1.PerformClick()
        Assert.True(Gezeigt)
        Assert.True(Bild.IsDisposed)

        ' The first click ran with no fenstermodus stored, so its arguments are empty. After "on"
        ' is stored, the second click passes "-win". WaitForExit(5000) gives each recorder copy up
        ' to five seconds to write its line before the click returns.
        Setze("tools", "fenstermodus", "on")
        Fenster.Button1.PerformClick()
        Assert.Equal(New String() {
            IO.Path.Combine(Ordner, "lotrbfme2ep1.exe") & vbTab & "" & vbTab & Ordner,
            IO.Path.Combine(Ordner, "lotrbfme2ep1.exe") & vbTab & "-win" & vbTab & Ordner}, Aufrufe())
    End Sub

    <Fact>
    Sub Beenden_schliesst_das_Hauptfenster()
        Dim Fenster = Hauptfenster()
        ' Button10 calls Close, and a form shown with Show is disposed when it closes.
        Fenster.Button10.PerformClick()
        Assert.True(Fenster.IsDisposed)
    End Sub
End Class
