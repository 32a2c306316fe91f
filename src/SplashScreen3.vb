''' <summary>
''' Sealed splash form whose closing, load and panel-paint handlers all have empty bodies, so each
''' event keeps the default form behavior.
''' </summary>
Public NotInheritable Class SplashScreen3

    Private Sub SplashScreen3_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub SplashScreen3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Draws nothing on e.Graphics, so the panel keeps its default rendering.
    ''' </summary>
    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub

End Class
