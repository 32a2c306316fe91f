' Settings form that keeps a window-mode flag in Einstellungen.ini and edits the Resolution entry
' of an options.ini file in a user-data folder under the roaming application-data directory, with
' the folder's name read from the registry. Tools_Load reads both files into CheckBox1 and
' ComboBox1 and computes the paths held in the String fields. The check box and combo box handlers
' then write each change straight back. The folder buttons and the combo box handler rely on those
' paths, so Load must run first. Option Compare Text makes the = comparisons case-insensitive, but
' String.Contains and Replace stay case-sensitive.
Option Compare Text

Imports System.IO

Public Class Tools
    ''' <summary>
    ''' These start as Nothing and are set only in Tools_Load; OptionsPfad joins the other two into
    ''' the full options.ini path.
    ''' </summary>
    Dim Appdata As String
    Dim MeineDateien As String
    Dim OptionsPfad As String

    ''' <summary>
    ''' ANSI profile-string API: the read copies the value into a caller-supplied buffer and returns
    ''' the number of characters copied, and the write returns zero on failure.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32

    Private WithEvents WebC As New Net.WebClient

    ''' <summary>
    ''' The 1024-space buffer caps the value length, and the returned count excludes the terminating
    ''' null, so Substring drops the unused padding. For a key holding on, lngRet is 2 and the
    ''' result is "on"; a missing key copies strDefault, so an empty default gives 0 and an empty
    ''' string.
    ''' </summary>
    Public Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strFile As String) As String
        Dim lngRet As Integer
        Dim strTemp As String = Space$(1024)

        lngRet = GetPrivateProfileString(strSection, strKey, strDefault, strTemp, strTemp.Length, strFile)
        Return strTemp.Substring(0, lngRet)
    End Function
    ''' <summary>
    ''' Only the API's zero or non-zero result is mapped to False or True; the reason for a failure
    ''' is not reported.
    ''' </summary>
    Public Function INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String, ByVal strFile As String) As Boolean
        If WritePrivateProfileString(strSection, strKey, strValue, strFile) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
  
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Starting a folder path opens that folder in the shell; with no leaf name found, the path
        ' holds a doubled backslash before Maps.
        System.Diagnostics.Process.Start(Appdata & "\" & MeineDateien & "\Maps")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start(Appdata & "\" & MeineDateien & "\Replays")
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Setting Checked in Tools_Load also raises this handler, so a stored on is written back
        ' unchanged when the form opens.
        If CheckBox1.Checked = True Then
            INI_WriteValueToFile("tools", "fenstermodus", "on", ".\Einstellungen.ini")
        End If
        If CheckBox1.Checked <> True Then
            INI_WriteValueToFile("tools", "fenstermodus", "off", ".\Einstellungen.ini")
        End If
    End Sub

    Private Sub Tools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2.Visible = False
        Button1.Visible = False
      
        ' An empty or unknown stored value leaves the check box as designed; the comparison
        ' ignores case, so ON also counts.
        If (INI_ReadValueFromFile("tools", "fenstermodus", "", ".\Einstellungen.ini") = "on") Then
            CheckBox1.Checked = True
        End If
        If (INI_ReadValueFromFile("tools", "fenstermodus", "", ".\Einstellungen.ini") = "off") Then
            CheckBox1.Checked = False
        End If
       
        ' The paths are computed only after the check box is restored, so OptionsPfad is still
        ' Nothing while that handler runs.
        Appdata = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        MeineDateien = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Electronic Arts\Electronic Arts\The Lord of the Rings, The Rise of the Witch-king", "UserDataLeafName", "")

        ' Registry.GetValue gives Nothing when the key is missing, and Nothing equals "" in a VB
        ' string comparison, so a missing key or an empty value both trigger the retry under the
        ' 32-bit registry view (Wow6432Node).
        If MeineDateien = "" Then
            MeineDateien = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Electronic Arts\Electronic Arts\The Lord of the Rings, The Rise of the Witch-king", "UserDataLeafName", "")
        End If

        ' Without options.ini, as before the game's first start or when no registry value was
        ' found, the list shows no resolution.
        OptionsPfad = Appdata & "\" & MeineDateien & "\options.ini"
        For Each temp As String In If(System.IO.File.Exists(OptionsPfad), System.IO.File.ReadAllLines(OptionsPfad), New String() {})
            ' Each line containing Resolution is matched case-sensitively and assigned in turn, so
            ' the last match wins.
            If (temp.Contains("Resolution")) Then
                temp = temp.Replace("Resolution = ", "")
                temp = temp.Replace("Resolution= ", "")
                temp = temp.Replace("Resolution =", "")
                temp = temp.Replace("Resolution=", "")
                temp = temp.Replace("Resolution", "")
                temp = temp.Replace("Resolution=", "")
                temp = temp.Replace("=", "")
                ' Trace: "Resolution = 1024 768" loses "Resolution = " at the first Replace, the
                ' later ones find nothing, and the space then becomes *, giving "1024*768".
                temp = temp.Replace(" ", "*")
                ComboBox1.Text = temp
            End If

        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Case numbers follow the order of the Items list in the designer, so reordering or adding
        ' items needs matching cases. Index -1 writes nothing, and neither does a missing options.ini.
        If Not System.IO.File.Exists(OptionsPfad) Then Exit Sub
        ' Each case drops every line containing Resolution and appends one new Resolution line, so
        ' the entry always ends up last in the file. For example, index 9 turns "Resolution = 1024
        ' 768" into "Resolution = 1920 1080" at the end. Width and height are separated by a
        ' space, the form that Tools_Load parses back.
        Select Case ComboBox1.SelectedIndex
            Case 0
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                ' Creating the StreamWriter empties options.ini, which is why the lines were read
                ' into editedLines1 before it was opened.
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 800 600")
                SW1.Close()
            Case 1
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1024 768")
                SW1.Close()
            Case 2
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1280 720")
                SW1.Close()
            Case 3
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1280 960")
                SW1.Close()
            Case 4
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1280 1024")
                SW1.Close()
            Case 5
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1400 1050")
                SW1.Close()
            Case 6
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1440 960")
                SW1.Close()
            Case 7
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1600 1200")
                SW1.Close()
            Case 8
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1680 1050")
                SW1.Close()
            Case 9
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1920 1080")
                SW1.Close()
            Case 10
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 1920 1200")
                SW1.Close()
            Case 11
                Dim editedLines1() As String = System.IO.File.ReadAllLines(OptionsPfad)
                Dim SW1 As New System.IO.StreamWriter(OptionsPfad)

                For Each Zeile As String In editedLines1
                    If (Zeile.Contains("Resolution") = False) Then
                        SW1.WriteLine(Zeile)
                    End If
                Next
                SW1.WriteLine("Resolution = 2560 1600")
                SW1.Close()
        End Select

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' The executable is named without a folder, and Process.Start returns without waiting for
        ' it, so Form1 is closed while the started process runs.
        Process.Start("uninstalleredain.exe")
        Form1.Close()

    End Sub
End Class
