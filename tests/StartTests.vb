''' <summary>
''' Checks what the main window shows on opening: its title, the lists built from the Snapshots and
''' AVI folders, its place on the screen, and how a date read from a file name is shown or reported.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub TheMainWindowListsSnapshotsAndVideosAtTheBottomRight()
        Using desk As New Desk("261512_101530(Party_Home).jpg", "260311_235959(Beach_Nice).jpg", "261411_090000(Beach_Coast).jpg", "261512_120000(Dance_Hall).avi", "261312_130000(Walk_Park).wmv")
            Dim main As Viewer.Viewer = desk.OpenViewer()

            Assert.Equal("Snapshot / AVI Viewer", main.Text)
            ' Names read as yyddMM_HHmmss(Caption_Location), so 261411 gives 14/11/2026; each item
            ' shows location, date and caption, and the expected order follows that text, not the
            ' order the files were made.
            Assert.Equal({"Coast 14/11/2026 Beach", "Home 15/12/2026 Party", "Nice 03/11/2026 Beach"}, Desk.Listed(main.SnapList))
            Assert.Equal({"Hall 15/12/2026 Dance", "Park 13/12/2026 Walk"}, Desk.Listed(main.VideoList))
            Dim bounds As Rectangle = Screen.PrimaryScreen.Bounds
            Assert.Equal(bounds.Right, main.Right)
            ' The window is expected flush with the screen's right edge and 60 pixels above its
            ' bottom.
            Assert.Equal(bounds.Bottom - 60, main.Bottom)
            Assert.Empty(desk.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub DatesAreReadDayFirstAndShownInTheCultureOfAMonthFirstMachine()
        Using desk As New Desk("261503_101530(Party_Home).jpg")
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim main As Viewer.Viewer = desk.OpenViewer()

            Assert.Empty(desk.Shown)
            Assert.Equal({"Home 3/15/2026 Party"}, Desk.Listed(main.SnapList))
        End Using
    End Sub

    <Fact>
    Public Sub AFileNameWithNoValidDateShowsTheErrorAndStaysListed()
        Using desk As New Desk("261399_101530(Party_Home).jpg")
            Dim main As Viewer.Viewer = My.Forms.Viewer
            main.Show()

            Assert.True(main.Enabled)
            Assert.Equal({"Error: The DateTime represented by the string is not supported in calendar 139926."}, desk.Shown)
            ' A month of 99 can't be parsed; the error box is already recorded by the time Show
            ' returns, and the item keeps its other parts with the date left blank.
            Assert.Equal({"Home  Party"}, Desk.Listed(main.SnapList))
        End Using
    End Sub
End Class
