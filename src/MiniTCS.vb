''' <summary>
''' Compact view that hands control back to the main window: a mouse click on the form, its three
''' indicators, its three labels or its button hides it and shows Form1's default instance again.
''' </summary>
Public Class MiniTCS
    Private Sub Ambient_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AmbientC.MouseClick, PrimaryC.MouseClick, SecondaryC.MouseClick, _
        Label1.MouseClick, Label2.MouseClick, Label3.MouseClick
        Me.Visible = False
        Form1.Visible = True
    End Sub

    Private Sub MiniTCS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Me.Visible = False
        Form1.Visible = True
    End Sub

    Private Sub Button1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseClick
        Me.Visible = False
        Form1.Visible = True
    End Sub
End Class
