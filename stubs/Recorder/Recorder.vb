' Stand-in for the programs the launcher starts: the game, the uninstaller, the Tunngle launcher
' and the downloaded installer. Copied under their names, it does nothing but append one line to
' aufrufe.log in its working folder: its own path, its arguments and that folder, tab-separated.
Module Recorder
    Sub Main(ByVal Args As String())
        IO.File.AppendAllText("aufrufe.log", Reflection.Assembly.GetEntryAssembly().Location & vbTab & String.Join(" ", Args) & vbTab & Environment.CurrentDirectory & vbLf)
    End Sub
End Module
