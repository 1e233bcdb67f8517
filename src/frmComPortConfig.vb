''' <summary>
''' A form class whose Load event and lblconnect Click event are bound to handlers with empty
''' bodies.
''' </summary>
Public Class frmComPortConfig

    Private Sub lblconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblconnect.Click

    End Sub

    Private Sub frmComPortConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
