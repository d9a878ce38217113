Imports System.Linq

Public Class ViewTests
    Const Party As String = "261512_101530(Party_Home).jpg"
    Const Dance As String = "261512_120000(Dance_Hall).avi"

    Private Shared Sub SelectFile(list As ListBox, filename As String)
        ' Picks the item by its Filename; Single fails if that file isn't listed exactly once.
        list.SelectedItem = list.Items.Cast(Of Viewer.Viewer.ListItem)().Single(Function(item) item.Filename = filename)
    End Sub

    <Fact>
    Public Sub SelectingASnapshotShowsItsPropertiesAndPreview()
        Using desk As New Desk(Party, "261411_090000(Beach_Coast).jpg")
            Dim main As Viewer.Viewer = desk.OpenViewer()
            SelectFile(main.SnapList, Party)

            ' The time 101530 in the name shows as 10:15:30, and the size comes from the 640 x 480
            ' picture that Desk wrote.
            Assert.Equal({"Home", "Party", "15/12/2026", "10:15:30", "640 x 480"}, {main.dspLocation.Text, main.dspSnapCaption.Text, main.dspSnapDate.Text, main.dspSnapTime.Text, main.dspSnapSize.Text})
            Assert.Equal(New Size(640, 480), main.dspSnapImage.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAVideoShowsItsPropertiesAndLoadsThePreviewPlayer()
        Using desk As New Desk(Dance, "261312_130000(Walk_Park).avi")
            Dim main As Viewer.Viewer = desk.OpenViewer()
            SelectFile(main.VideoList, Dance)

            Assert.Equal({"Hall", "Dance", "15/12/2026", "12:00:00"}, {main.dspLocationAVI.Text, main.dspVideoCaption.Text, main.dspVideoDate.Text, main.dspVideoTime.Text})
            Assert.EndsWith("\AVI\" & Dance, main.MediaPlayer.URL)
            Assert.Equal(Dance, main.MediaPlayer.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewAndDoubleClickOpenTheSnapshotSizedToThePicture()
        Using desk As New Desk(Party)
            Dim main As Viewer.Viewer = desk.OpenViewer()
            SelectFile(main.SnapList, Party)

            main.Button1.PerformClick()
            Dim window As Viewer.SnapShot = Desk.OpenForm(Of Viewer.SnapShot)()
            Assert.Equal(New Size(640, 480), window.PictureBox1.Image.Size)
            ' The window's client height is expected to match the picture's height of 480.
            Assert.Equal(480, window.ClientSize.Height)
            ' Closed first so that OpenForm, which expects exactly one SnapShot, finds the one the
            ' double-click opens.
            window.Close()
            Desk.DoubleClick(main.SnapList)
            Assert.Equal(New Size(640, 480), Desk.OpenForm(Of Viewer.SnapShot)().PictureBox1.Image.Size)
            Assert.Empty(desk.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub ViewAndDoubleClickPlayTheVideoInThePlayerWindow()
        Using desk As New Desk(Dance)
            Dim main As Viewer.Viewer = desk.OpenViewer()
            SelectFile(main.VideoList, Dance)

            main.Button2.PerformClick()
            Dim player As Viewer.VideoPlayer = Desk.OpenForm(Of Viewer.VideoPlayer)()
            Assert.EndsWith("\AVI\" & Dance, player.MediaPlayer.URL)
            ' The player window is expected to leave autoStart on, so the clip starts by itself.
            Assert.True(player.MediaPlayer.settings.autoStart)
            ' Closed for the same reason as the SnapShot window, so OpenForm finds only the window
            ' the double-click opens.
            player.Close()
            Desk.DoubleClick(main.VideoList)
            Assert.EndsWith("\AVI\" & Dance, Desk.OpenForm(Of Viewer.VideoPlayer)().MediaPlayer.URL)
        End Using
    End Sub
End Class
