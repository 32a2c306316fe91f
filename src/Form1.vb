Option Compare Text

''' <summary>
''' Main window. The pages Mutiplayer, Submods and Tools sit in Panel1, one at a time; Kampagne and
''' Updater open as windows of their own. The settings go through the Tools page's INI functions
''' into Einstellungen.ini in the current directory, the game's folder.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' The page shown before is disposed, so the next opening of it runs its Load again.
    ''' </summary>
    Private Sub SeiteZeigen(ByVal Seite As Form)
        If Panel1.Controls.Count > 0 AndAlso Panel1.Controls(0) IsNot Seite Then Panel1.Controls(0).Dispose()
        Seite.TopLevel = False
        Panel1.Controls.Add(Seite)
        Seite.Show()
    End Sub

    ''' <summary>
    ''' Form2 shows its picture while the game starts, for up to five seconds. "-win" starts the
    ''' game windowed when the Tools page has stored fenstermodus "on".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Fenster As String = ""
        If Tools.INI_ReadValueFromFile("tools", "fenstermodus", "", ".\Einstellungen.ini") = "on" Then Fenster = "-win"
        Form2.Show()
        Application.DoEvents()
        Process.Start("lotrbfme2ep1.exe", Fenster).WaitForExit(5000)
        Form2.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Kampagne.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SeiteZeigen(Mutiplayer)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SeiteZeigen(Submods)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        SeiteZeigen(Tools)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Updater.Show()
    End Sub

    ''' <summary>
    ''' The Submods page reads aktoderdeakt: only while it is "edain" does it bring packs back from
    ''' their .bak names.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Tools.INI_WriteValueToFile("starter", "aktoderdeakt", "edain", ".\Einstellungen.ini")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Tools.INI_WriteValueToFile("starter", "aktoderdeakt", "original", ".\Einstellungen.ini")
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Close()
    End Sub
End Class
