Imports System.Drawing.Imaging


Namespace Viewer
Public Class SnapShot
    Dim imf As ImageFormat

    Public Sub LoadImage(ByVal filename As String)
        ' Caption and border height, so the client area matches the image; a 600 px image with 39
        ' px here gives Height 639.
        Dim topHeight As Integer = Me.Height - Me.ClientSize.Height
        Dim picture As IO.FileStream = Nothing
        Try
            picture = IO.File.OpenRead(filename)
            PictureBox1.Image = Image.FromStream(picture)
            ' Adds the side border width to the image width; an 800 px image with 16 px of borders
            ' gives Width 816.
            Me.Width = PictureBox1.Image.Width + Me.Width - Me.ClientSize.Width
            Me.Height = PictureBox1.Image.Height + topHeight
        Catch ex As Exception
            ' The stream is closed only on failure, because Image.FromStream needs its stream open
            ' for as long as the image is used.
            If picture IsNot Nothing Then picture.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub SnapShot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the snapshot window above other windows.
        Me.TopMost = True
    End Sub

    Private Sub SnapShot_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim topHeight As Integer = Me.Height - Me.ClientSize.Height

        PictureBox1.Width = Me.ClientSize.Width
        ' Me.Height minus topHeight equals the client height, so the picture box fills the client
        ' area after each user resize.
        PictureBox1.Height = Me.Height - topHeight

    End Sub
End Class
End Namespace
