' Keeps the video window above other windows once it loads.
Namespace Viewer
Public Class VideoPlayer

    Private Sub VideoPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.TopMost = True

    End Sub

End Class
End Namespace
