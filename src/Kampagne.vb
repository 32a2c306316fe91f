Option Compare Text
''' <summary>
''' Launcher dialog. Its state lives in Einstellungen.ini, section "starter": keys Level2 to Level12
''' hold "true" once unlocked, and Levelaktiviert holds the chosen mission as "Level1" to "Level12".
''' The names of the archives in the current directory are the other half of the state.
''' </summary>
Public Class Kampagne
''' <summary>
''' The A aliases pass strings as ANSI, so characters outside the system code page in keys or values
''' do not survive. With Declare, the ByVal String buffer is filled in place by the call.
''' </summary>
Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
''' <summary>
''' Returns nonzero on success and zero on failure. Every call in this form passes a real key and a
''' real value, so writes only add or replace entries and never remove a key or a section. This is
''' why reset writes "false" instead of deleting the flags.
''' </summary>
Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

''' <summary>
''' Declared without a type, so it is Object and the comparisons in Button1_Click are late-bound.
''' Under Option Compare Text they still ignore case.
''' </summary>
Private KampagnePW

''' <summary>
''' Returns the stored value, or strDefault when the key, the section or the file is missing. With
''' an empty default that means an empty string.
''' </summary>
Public Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strFile As String) As String
        Dim strTemp As String
        ' Integer is 32 bits in VB.NET, the same width as the character count the API returns, so
        ' storing that count needs no conversion.
        Dim lngLen As Integer

        ' The buffer holds 1024 characters. Longer values come back cut to 1023 characters,
        ' because the API keeps one place for the terminating null.
        strTemp = Space(1024)
        ' The API returns the number of characters copied without the null, so Substring(0,
        ' lngLen) drops the null and the space padding. A stored "Level10" returns 7 and yields
        ' "Level10".
        lngLen = GetPrivateProfileString(strSection, strKey, strDefault, strTemp, strTemp.Length, strFile)
        ' Assigning to the function name sets the return value, and as the last statement it acts
        ' like Return. When the key is missing and strDefault is "", lngLen is 0 and Substring(0,
        ' 0) gives "". That never equals "true" or any "LevelN", so an absent key behaves as
        ' locked or as no stored mission.
        INI_ReadValueFromFile = strTemp.Substring(0, lngLen)
    End Function

    ''' <summary>
    ''' Returns True when the API reports success with a nonzero value. The API creates the file and
    ''' the section if they do not exist yet.
    ''' </summary>
    Public Function INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, _
    ByVal strValue As String, ByVal strFile As String) As Boolean
        Dim lngReturn As Integer

        ' Every caller in this form discards the Boolean this method returns, so the outcome of a
        ' write never changes what the form does next.
        lngReturn = WritePrivateProfileString(strSection, strKey, strValue, strFile)
        ' The API reports failure only as zero, so every nonzero value, not just 1, maps to True.
        If lngReturn = 0 Then
            INI_WriteValueToFile = False
        Else
            INI_WriteValueToFile = True
        End If
    End Function

''' <summary>
''' Each case maps list index i to the settings key "Level(i+1)" and to one archive, in the same
''' order as the designer's item list. Index 9 ("Eroberung des Hohen Passes") checks Level10 and
''' restores _PASS_CAPTURER.big. If the items are reordered, the cases and the keys in Button1_Click
''' must be reordered with them.
''' </summary>
Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and -1 matches no case, so the handler
        ' then does nothing. Only indexes 0 to 11 have cases, and any higher index would also fall
        ' through without effect.
        Select Case ComboBox1.SelectedIndex
            ' The first mission needs no password. This case neither checks for the settings file
            ' nor reads an unlock flag, and its write creates Einstellungen.ini if it is missing.
            Case 0
                ' The .\ prefix keeps the profile API on the current directory. With a bare file
                ' name it would look in the Windows directory instead.
                INI_WriteValueToFile("starter", "Levelaktiviert", "Level1", ".\Einstellungen.ini")
                                    ' After a successful case, the chosen archive has the .big
                                    ' name and every other archive found ends as .big.bak. Files
                                    ' missing under both names are skipped. If both X.big and
                                    ' X.big.bak exist, Rename throws because its target already
                                    ' exists. File.Exists and Rename resolve these names against
                                    ' the current directory, not the program folder.
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big.bak") Then Rename("_EREBOR_EXODUS.big.bak", "_EREBOR_EXODUS.big")
                                    ' From here to the end of the case, each line moves one other
                                    ' mission's archive aside. The lines touch distinct files, so
                                    ' when every rename succeeds their order does not change the
                                    ' result. Only the single line per case that renames .big.bak
                                    ' back to .big differs between cases.
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    ' Example: coming from case 2, _MIRKWOOD.big exists and
                                    ' becomes _MIRKWOOD.big.bak here, while _EREBOR_EXODUS.big.bak
                                    ' was restored above. Afterwards _EREBOR_EXODUS.big is the
                                    ' only archive with the .big name.
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    ' If any Rename in this block throws, the lines after it in
                                    ' the same case do not run. The archives can then be left
                                    ' partly switched while Levelaktiviert already says Level1.
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    ' In a directory holding all twelve archives, this case ends
                                    ' with one .big file and eleven .big.bak files. A second run
                                    ' finds nothing to rename because every check then fails.
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
            ' Cases 1 to 11 share one shape. Each checks for the file, reads key Level(i+1),
            ' writes Levelaktiviert, and then runs the same twelve archive lines in the same
            ' order, where only line i+1 renames .big.bak to .big. A change to the archive list
            ' has to be repeated in all twelve cases.
            Case 1
                ' Without the settings file, cases 1 to 11 do nothing and show no message. The
                ' list still shows the chosen mission while the archives stay as they were.
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    ' Only the value "true" unlocks. A missing key reads as the empty default, and
                    ' the "false" written by reset also fails. Option Compare Text makes this
                    ' match case-insensitive, so "TRUE" counts too.
                    If INI_ReadValueFromFile("starter", "Level2", "", ".\Einstellungen.ini") = "true" Then
                        ' The setting is written before the renames; Kampagne_Load reads it back
                        ' to preselect this mission.
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level2", ".\Einstellungen.ini")
                                    ' Here the first mission's archive is one of those moved
                                    ' aside. After a switch from case 0, _EREBOR_EXODUS.big
                                    ' becomes _EREBOR_EXODUS.big.bak.
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    ' This restores the chosen archive from its .bak name. If it
                                    ' exists under neither name, nothing is restored, but the
                                    ' other archives are still moved aside and the setting already
                                    ' names this mission.
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big.bak") Then Rename("_IRON_HILLS.big.bak", "_IRON_HILLS.big")
                                    ' The remaining ten lines only move archives aside; in this
                                    ' case none of them restores anything.
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    ' The Exists test and the Rename are separate calls, so the
                                    ' file must still be there when Rename runs. Nothing else in
                                    ' this form touches it in between.
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        ' On refusal the list still shows the locked mission, while Levelaktiviert
                        ' and the archives keep the previous mission.
                        MsgBox("Die Eisenberge wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 2 reads Level3 and restores _MIRKWOOD, the third of the twelve archive lines.
            ' The same pattern holds in every case: index i restores the archive on line i+1 of
            ' its block.
            Case 2
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level3", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level3", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    ' This is the restore line for index 2. If both _MIRKWOOD.big
                                    ' and _MIRKWOOD.big.bak exist, the exception stops this case
                                    ' here, and the nine moves after it do not run.
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big.bak") Then Rename("_MIRKWOOD.big.bak", "_MIRKWOOD.big")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        ' MsgBox with the Buttons argument omitted shows only an OK button and
                        ' blocks until it is dismissed. Nothing else in this handler runs after
                        ' it.
                        MsgBox("Im Düsterwald wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 3 reads Level4 and restores _HIGH_PASS on the fourth archive line.
            Case 3
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level4", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level4", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big.bak") Then Rename("_HIGH_PASS.big.bak", "_HIGH_PASS.big")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Der Hohe Pass wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 4 reads Level5 and restores _DUNLAND_RAID on the fifth archive line.
            Case 4
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level5", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level5", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    ' If _DUNLAND_RAID.big is already present, for instance after
                                    ' Load reapplies a stored Level5, this check fails and the
                                    ' file stays as it is.
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big.bak") Then Rename("_DUNLAND_RAID.big.bak", "_DUNLAND_RAID.big")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Streit um Dunland wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 5 reads Level6 and restores _MORIA_WALK on the sixth archive line.
            Case 5
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level6", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level6", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    ' Example: when switching from index 4 to index 5, the line
                                    ' above moves _DUNLAND_RAID.big to its .bak name and this line
                                    ' brings _MORIA_WALK.big.bak back, so exactly one .big
                                    ' remains.
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big.bak") Then Rename("_MORIA_WALK.big.bak", "_MORIA_WALK.big")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Rückkehr nach Moria wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 6 reads Level7 and restores _ERED_MITHRIN on the seventh archive line.
            Case 6
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level7", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level7", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    ' Because the .bak name is checked first, a missing
                                    ' _ERED_MITHRIN archive is skipped without any error from
                                    ' Rename.
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big.bak") Then Rename("_ERED_MITHRIN.big.bak", "_ERED_MITHRIN.big")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Die Ered Mithrin wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 7 reads Level8 and restores _FRAMSBURG on the eighth archive line.
            Case 7
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level8", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level8", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big.bak") Then Rename("_FRAMSBURG.big.bak", "_FRAMSBURG.big")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Framsburg wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 8 reads Level9 and restores _GUNDABAD on the ninth archive line.
            Case 8
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level9", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level9", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    ' The restore for _GUNDABAD runs before the last three lines,
                                    ' which still move _PASS_CAPTURER, _GOBLIN_TOWN and
                                    ' _AZANULBIZAR aside.
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big.bak") Then Rename("_GUNDABAD.big.bak", "_GUNDABAD.big")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Gundabad wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 9 reads Level10, a two-digit key. The API matches key names whole, so Level1
            ' and Level10 never read each other's value.
            Case 9
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level10", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level10", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    ' Before this line, the nine archives earlier in the list have
                                    ' already been moved aside in this case.
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big.bak") Then Rename("_PASS_CAPTURER.big.bak", "_PASS_CAPTURER.big")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Eroberung des Hohen Passes wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 10 reads Level11 and restores _GOBLIN_TOWN. Its refusal message calls the
            ' mission Orkstadt.
            Case 10
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level11", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level11", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    ' After _GOBLIN_TOWN is restored, only _AZANULBIZAR remains to
                                    ' be moved aside.
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big.bak") Then Rename("_GOBLIN_TOWN.big.bak", "_GOBLIN_TOWN.big")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big") Then Rename("_AZANULBIZAR.big", "_AZANULBIZAR.big.bak")
                    Else
                        MsgBox("Orkstadt wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
            ' Index 11 is the last case and the only one whose restore line is the final archive
            ' line, _AZANULBIZAR. The eleven moves run before that restore.
            Case 11
                If System.IO.File.Exists("." + "\" + "Einstellungen.ini") Then
                    If INI_ReadValueFromFile("starter", "Level12", "", ".\Einstellungen.ini") = "true" Then
                        INI_WriteValueToFile("starter", "Levelaktiviert", "Level12", ".\Einstellungen.ini")
                                    If System.IO.File.Exists("." + "\" + "_EREBOR_EXODUS.big") Then Rename("_EREBOR_EXODUS.big", "_EREBOR_EXODUS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_IRON_HILLS.big") Then Rename("_IRON_HILLS.big", "_IRON_HILLS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MIRKWOOD.big") Then Rename("_MIRKWOOD.big", "_MIRKWOOD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_HIGH_PASS.big") Then Rename("_HIGH_PASS.big", "_HIGH_PASS.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_DUNLAND_RAID.big") Then Rename("_DUNLAND_RAID.big", "_DUNLAND_RAID.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_MORIA_WALK.big") Then Rename("_MORIA_WALK.big", "_MORIA_WALK.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_ERED_MITHRIN.big") Then Rename("_ERED_MITHRIN.big", "_ERED_MITHRIN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_FRAMSBURG.big") Then Rename("_FRAMSBURG.big", "_FRAMSBURG.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GUNDABAD.big") Then Rename("_GUNDABAD.big", "_GUNDABAD.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_PASS_CAPTURER.big") Then Rename("_PASS_CAPTURER.big", "_PASS_CAPTURER.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_GOBLIN_TOWN.big") Then Rename("_GOBLIN_TOWN.big", "_GOBLIN_TOWN.big.bak")
                                    If System.IO.File.Exists("." + "\" + "_AZANULBIZAR.big.bak") Then Rename("_AZANULBIZAR.big.bak", "_AZANULBIZAR.big")
                    Else
                        MsgBox("Die Schlacht von Azanulbizar wurde nicht freigeschaltet!", , "Fehler!")
                    End If
                End If
        End Select
End Sub

''' <summary>
''' Load runs once, before the dialog is first shown. Any refusal MsgBox raised through the
''' selection below therefore appears before the dialog itself does.
''' </summary>
Private Sub Kampagne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting SelectedIndex from its initial -1 always raises SelectedIndexChanged. Opening
        ' the form therefore reapplies the stored mission: it rewrites Levelaktiviert and renames
        ' the archives again. If the stored mission's unlock flag is not "true", its refusal
        ' message appears at startup. The key is read again for each branch, up to twelve times.
        If INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level1" Then
            ' Assigning SelectedIndex runs ComboBox1_SelectedIndexChanged immediately, inside this
            ' handler. The renames for the stored mission are finished before Load returns.
            ComboBox1.SelectedIndex = 0
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level2" Then
            ' The comparison is whole-string and case-insensitive. "level2" matches here, but
            ' "Level02" matches no branch and ends in the Else.
            ComboBox1.SelectedIndex = 1
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level3" Then
            ComboBox1.SelectedIndex = 2
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level4" Then
            ComboBox1.SelectedIndex = 3
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level5" Then
            ComboBox1.SelectedIndex = 4
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level6" Then
            ComboBox1.SelectedIndex = 5
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level7" Then
            ComboBox1.SelectedIndex = 6
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level8" Then
            ComboBox1.SelectedIndex = 7
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level9" Then
            ComboBox1.SelectedIndex = 8
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level10" Then
            ' This is tested only after Level1 to Level9 have failed. Each test is full equality,
            ' so a stored "Level10" does not stop at the "Level1" branch.
            ComboBox1.SelectedIndex = 9
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level11" Then
            ComboBox1.SelectedIndex = 10
        ElseIf INI_ReadValueFromFile("starter", "Levelaktiviert", "", ".\Einstellungen.ini") = "Level12" Then
            ' Index 11 is the largest value set here. The list must hold at least twelve items, or
            ' this assignment throws ArgumentOutOfRangeException.
            ComboBox1.SelectedIndex = 11
        Else
            ' A missing file, a missing key or an unknown value all fall back to the first
            ' mission, whose case then creates the settings file.
            ComboBox1.SelectedIndex = 0
        End If
    End Sub

''' <summary>
''' Each click asks for one password. A recognized password sets one flag, while reset and bla
''' rewrite all eleven flags and move the list to index 0. Nothing here reads the flags back or
''' renames archives directly.
''' </summary>
Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' InputBox returns an empty string on Cancel, and also on OK with the field cleared; both
        ' land in the branch that does nothing. Leaving the prompt text unchanged counts as a
        ' wrong password.
        KampagnePW = InputBox("Bitte Passwort für das nächste Kampagnenlevel eingeben:", "Passwort", "Passwort hier eingeben")
        ' Every password matches case-insensitively because of Option Compare Text, so
        ' "drachenblut" also unlocks. Each password sets one flag only and does not change the
        ' selected mission.
        If KampagnePW = "Drachenblut" Then
            ' The success message is shown before the flag is written, and its text does not
            ' depend on the write's result. No earlier level has to be unlocked first, so flags
            ' can be set in any order.
            MsgBox("Die Eisenberge freigeschaltet", , "Erfolg")
            ' This is written even when the settings file is missing, in which case the API
            ' creates it. From then on, cases 1 to 11 no longer skip selections.
            INI_WriteValueToFile("starter", "Level2", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Roter Stein" Then
            MsgBox("Im Düsterwald freigeschaltet", , "Erfolg")
            ' Only the flag is written. The mission becomes active once index 2 is picked in the
            ' list, which reads this key.
            INI_WriteValueToFile("starter", "Level3", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Spinnfaden" Then
            MsgBox("Der Hohe Pass freigeschaltet", , "Erfolg")
            INI_WriteValueToFile("starter", "Level4", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Gratwanderung" Then
            MsgBox("Streit um Dunland freigeschaltet", , "Erfolg")
            INI_WriteValueToFile("starter", "Level5", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Handelspartner" Then
            MsgBox("Rückkehr nach Moria freigeschaltet", , "Erfolg")
            ' Flags stay in the file across runs, so a password needs to be entered once, until
            ' reset or a manual edit overwrites it.
            INI_WriteValueToFile("starter", "Level6", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Alter Traum" Then
            MsgBox("Die Ered Mithrin freigeschaltet", , "Erfolg")
            INI_WriteValueToFile("starter", "Level7", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Felsgestein" Then
            MsgBox("Framsburg freigeschaltet", , "Erfolg")
            INI_WriteValueToFile("starter", "Level8", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Eorls Haus" Then
            MsgBox("Gundabad freigeschaltet", , "Erfolg")
            INI_WriteValueToFile("starter", "Level9", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Tiefenschlund" Then
            MsgBox("Die Eroberung des Hohen Passes freigeschaltet", , "Erfolg")
            ' Level10 belongs to list index 9, whose case restores _PASS_CAPTURER.
            INI_WriteValueToFile("starter", "Level10", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Überweg" Then
            MsgBox("Orkstadt freigeschaltet", , "Erfolg")
            ' Reached for "Überweg" in any letter case, such as "ÜBERWEG". The flag unlocks list
            ' index 10.
            INI_WriteValueToFile("starter", "Level11", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "Ab ins Dunkel" Then
            MsgBox("Die Schlacht von Azanulbizar freigeschaltet", , "Erfolg")
            INI_WriteValueToFile("starter", "Level12", "true", ".\Einstellungen.ini")
        ElseIf KampagnePW = "reset" Then
            ' Reset shows its message first and then overwrites all eleven flags with "false".
            ' Level1 has no flag, so the first mission stays available afterwards.
            MsgBox("Kampagnendaten werden zurückgesetzt.", , "Reset")
            ' Writing "false" keeps the key in the file. Only "true" unlocks, so this locks the
            ' mission just as a missing key would.
            INI_WriteValueToFile("starter", "Level2", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level3", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level4", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level5", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level6", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level7", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level8", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level9", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level10", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level11", "false", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level12", "false", ".\Einstellungen.ini")
            ' Changing the selection to 0 runs case 0, which makes the first mission's archive the
            ' active one. If the list already shows index 0, no SelectedIndexChanged fires and the
            ' archives are left as they are.
            ComboBox1.SelectedIndex = 0
        ElseIf KampagnePW = "bla" Then
            ' This sets the same eleven keys as the eleven separate passwords, all at once and
            ' with no check of what is stored. Entering it twice leaves the file as it was after
            ' the first time.
            MsgBox("Alle Kampagnenlevels wurden freigeschaltet. Tipp: Einfach mal reset eingeben. ;)", , "Cheat aktiviert")
            INI_WriteValueToFile("starter", "Level2", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level3", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level4", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level5", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level6", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level7", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level8", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level9", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level10", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level11", "true", ".\Einstellungen.ini")
            INI_WriteValueToFile("starter", "Level12", "true", ".\Einstellungen.ini")
            ' This moves the list to the first mission and runs case 0 when the index changes. The
            ' newly unlocked missions still have to be picked in the list before their archives
            ' are restored.
            ComboBox1.SelectedIndex = 0
        ElseIf KampagnePW = "" Then
            'User hat auf Abbrechen geklickt, nichts tun
        Else
            ' Reached for anything not matched above, including the unchanged prompt text.
            MsgBox("Falsches Passwort eingegeben!", , "Fehler")
        End If
    End Sub
End Class
