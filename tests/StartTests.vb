Public Class StartTests
    <Fact>
    Public Sub TheMainWindowListsSnapshotsAndVideosAtTheBottomRight()
        Using desk As New Desk("261512_101530(Party_Home).jpg", "260311_235959(Beach_Nice).jpg", "261411_090000(Beach_Coast).jpg", "261512_120000(Dance_Hall).avi", "261312_130000(Walk_Park).wmv")
            Dim main As Viewer.Viewer = desk.OpenViewer()

            Assert.Equal("Snapshot / AVI Viewer", main.Text)
            Assert.Equal({"Coast 14/11/2026 Beach", "Home 15/12/2026 Party", "Nice 03/11/2026 Beach"}, Desk.Listed(main.SnapList))
            Assert.Equal({"Hall 15/12/2026 Dance", "Park 13/12/2026 Walk"}, Desk.Listed(main.VideoList))
            Dim bounds As Rectangle = Screen.PrimaryScreen.Bounds
            Assert.Equal(bounds.Right, main.Right)
            Assert.Equal(bounds.Bottom - 60, main.Bottom)
            Assert.Empty(desk.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub AFileNameWithNoValidDateShowsTheErrorAndStaysListed()
        Using desk As New Desk("261399_101530(Party_Home).jpg")
            Dim main As Viewer.Viewer = My.Forms.Viewer
            main.Show()

            Assert.True(main.Enabled)
            Assert.Equal({"Error: Conversion from string ""13/99/26"" to type 'Date' is not valid."}, desk.Shown)
            Assert.Equal({"Home  Party"}, Desk.Listed(main.SnapList))
        End Using
    End Sub
End Class
