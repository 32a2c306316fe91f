' Lets the user switch between two mutually exclusive pack files in the working directory by
' renaming each between its .big name and a .big.bak name. The choice is stored under key Submod
' in section starter of Einstellungen.ini. On load, each checkbox is enabled only if its file or
' .bak exists, and is then ticked from file presence and the stored choice. Ticking or unticking a
' box fires its handler, which writes the INI and renames files. The buttons open web pages in the
' default browser. Option Compare Text makes every string comparison case-insensitive, so "Edain"
' or "NONE" also match.
Option Compare Text

Imports System.Runtime.InteropServices

Public Class Submods

    ''' <summary>
    ''' The A alias is the ANSI entry point, so strings are marshalled as single-byte text.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" _
    (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, _
    ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" _
    (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, _
    ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Returns strDefault when the key or file is missing. Values longer than 1023 characters come
    ''' back truncated.
    ''' </summary>
    Public Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, _
        ByVal strDefault As String, ByVal strFile As String) As String
        ' Variablen deklarieren
        Dim strTemp As String
        Dim lngChr As Integer

        ' RückgabePuffer Größe zuweisen
        strTemp = Space(1024)

        ' Lies einen Wert aus einer INI-Datei
        lngChr = GetPrivateProfileString(strSection, strKey, strDefault, strTemp, strTemp.Length, strFile)

        ' Rückgabewert gleich strTemp
        INI_ReadValueFromFile = strTemp.Substring(0, lngChr)
    End Function

    Public Function INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, _
        ByVal strValue As String, ByVal strFile As String) As Boolean
        ' Schreibt einen Wert in eine Ini-Datei

        ' Ergibt False, wenn es nicht funktioniert hat
        INI_WriteValueToFile = CBool(WritePrivateProfileString(strSection, strKey, strValue, strFile))
    End Function

    Private Sub Submods_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored choice is read first, because ticking a box below already writes Submod.
        Dim Submod As String = INI_ReadValueFromFile("starter", "Submod", "", ".\Einstellungen.ini")
        ' If either name is present, the pack is installed, so its download button is hidden.
        ' Otherwise its checkbox is disabled.
        If System.IO.File.Exists("___a999_edain_heros3.0.big") Or System.IO.File.Exists("___a999_edain_heros3.0.big.bak") Then
            Button2.Visible = False
        Else
            CheckBox2.Enabled = False
        End If
        If System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big") Or System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big.bak") Then
            Button1.Visible = False
        Else
            CheckBox1.Enabled = False
        End If
        If System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big") Then
            CheckBox1.Checked = True
        End If
        If System.IO.File.Exists("___a999_edain_heros3.0.big") Then
            CheckBox2.Checked = True
        End If
        ' A missing INI or an unrecognised value leaves the state taken from the files.
        If System.IO.File.Exists(".\Einstellungen.ini") Then
            If Submod = "none" Then
                CheckBox1.Checked = False
                CheckBox2.Checked = False
            ElseIf Submod = "heroes" Then
                CheckBox2.Checked = True
                CheckBox1.Checked = False
            ElseIf Submod = "istari" Then
                CheckBox1.Checked = True
                CheckBox2.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' CheckBox2 is unticked before the write below. Its handler stores "none", and this
        ' handler runs afterwards, so the final stored value is "istari".
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            INI_WriteValueToFile("starter", "Submod", "istari", ".\Einstellungen.ini")
            ' The .bak is only renamed back while aktoderdeakt is "edain"; otherwise only the
            ' choice is stored. An active pack file already there is kept, and switching a pack
            ' off replaces an older .bak.
            If System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big.bak") And INI_ReadValueFromFile("starter", "aktoderdeakt", "", ".\Einstellungen.ini") = "edain" And Not System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big") Then
                Rename("_____Istari-Submod1.0.2_b_Edain-Mod.big.bak", "_____Istari-Submod1.0.2_b_Edain-Mod.big")
            End If
            ' This covers the case where CheckBox2 was already unticked, so its handler did not
            ' fire, yet the file is present. The True argument overwrites an existing .bak.
            If System.IO.File.Exists("___a999_edain_heros3.0.big") Then
                My.Computer.FileSystem.MoveFile("___a999_edain_heros3.0.big", "___a999_edain_heros3.0.big.bak", True)
            End If
        End If
        ' This is a separate If, not an Else. After ticking, Checked is still True, so this block
        ' is skipped.
        If CheckBox1.Checked = False Then
            INI_WriteValueToFile("starter", "Submod", "none", ".\Einstellungen.ini")
            If System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big") Then
                My.Computer.FileSystem.MoveFile("_____Istari-Submod1.0.2_b_Edain-Mod.big", "_____Istari-Submod1.0.2_b_Edain-Mod.big.bak", True)
            End If
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            ' The order mirrors CheckBox1: unticking first lets "heroes" be the value written
            ' last.
            CheckBox1.Checked = False
            INI_WriteValueToFile("starter", "Submod", "heroes", ".\Einstellungen.ini")
            If System.IO.File.Exists("___a999_edain_heros3.0.big.bak") And INI_ReadValueFromFile("starter", "aktoderdeakt", "", ".\Einstellungen.ini") = "edain" And Not System.IO.File.Exists("___a999_edain_heros3.0.big") Then
                Rename("___a999_edain_heros3.0.big.bak", "___a999_edain_heros3.0.big")
            End If
            If System.IO.File.Exists("_____Istari-Submod1.0.2_b_Edain-Mod.big") Then
                My.Computer.FileSystem.MoveFile("_____Istari-Submod1.0.2_b_Edain-Mod.big", "_____Istari-Submod1.0.2_b_Edain-Mod.big.bak", True)
            End If
        End If
        ' Unticking stores "none" even when CheckBox1 is being ticked. CheckBox1's handler then
        ' writes "istari" afterwards.
        If CheckBox2.Checked = False Then
            INI_WriteValueToFile("starter", "Submod", "none", ".\Einstellungen.ini")
            If System.IO.File.Exists("___a999_edain_heros3.0.big") Then
                My.Computer.FileSystem.MoveFile("___a999_edain_heros3.0.big", "___a999_edain_heros3.0.big.bak", True)
            End If
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Process.Start with a URL hands it to the shell, which opens the default browser. The
        ' message tells the user where to copy the extracted file.
        System.Diagnostics.Process.Start("http://modportal.example/cf/mods/submods/dl6.php?URL=../../../../files/mods/submods/istari-submod_1.0.2.zip")
        MsgBox("Die entpackte Datei muss in den Aufstieg des Hexenkönigs Ordner kopiert werden!", , "Information")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same flow as Button1, for the pack tied to CheckBox2.
        System.Diagnostics.Process.Start("http://modportal.example/cf/mods/submods/dl7.php?URL=../../../../files/mods/submods/hero_submod_projekt_3.0.rar")
        MsgBox("Die entpackte Datei muss in den Aufstieg des Hexenkönigs Ordner kopiert werden!", , "Information")
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Opens a forum topic page and shows no message.
        System.Diagnostics.Process.Start("http://forum.modportal.example/index.php/topic,5986.0.html")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same as Button3, for a different topic.
        System.Diagnostics.Process.Start("http://forum.modportal.example/index.php/topic,5532.0.html")
    End Sub
End Class
