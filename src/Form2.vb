' Defines a form declaring kernel32 Sleep; string comparisons here ignore case.
Option Compare Text

Public Class Form2
    Declare Sub Sleep Lib "kernel32" ( _
    ByVal dwMilliseconds As Long)
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
