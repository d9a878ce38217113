Imports System.Linq

Public Class BurnTests
    Const Party As String = "261512_101530(Party_Home).jpg"
    Const Dance As String = "261512_120000(Dance_Hall).avi"

    ''' <summary>
    ''' Only the top-level file names, sorted, so an assertion doesn't rest on the order the folder
    ''' lists them in.
    ''' </summary>
    Private Shared Function OnDisc(disc As String) As String()
        Return Directory.GetFiles(disc).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    ''' <summary>
    ''' Read before and after a burn; equal arrays show that the burn left no new folder beside the
    ''' program.
    ''' </summary>
    Private Shared Function ProgramFolders() As String()
        Return Directory.GetDirectories(Application.StartupPath)
    End Function

    <Fact>
    Public Sub BurnWritesTheCheckedSnapshotsAndVideosToABlankDisc()
        Using desk As New Desk(Party, "261411_090000(Beach_Coast).jpg", Dance, "261312_130000(Walk_Park).avi")
            Dim disc As String = desk.NewDisc()
            Dim main As Viewer.Viewer = desk.OpenViewer()
            Dim folders As String() = ProgramFolders()
            main.chkSelectAllJPG.Checked = True
            ' FindString matches the start of an item's text, and video items begin with the
            ' location, so "Hall" picks the Dance clip and Walk stays unchecked.
            main.VideoList.SetItemChecked(main.VideoList.FindString("Hall"), True)

            main.btnBurn.PerformClick()

            ' All snapshots plus the one checked video land on the blank disc, and nothing from
            ' the Walk clip.
            Assert.Equal({"261411_090000(Beach_Coast).jpg", Party, Dance}, OnDisc(disc))
            Assert.Equal("Viewer - [SUCCESSFUL]", main.Text)
            Assert.Equal({"Media Viewer: Burn Complete"}, desk.Shown)
            Assert.Equal(folders, ProgramFolders())
        End Using
    End Sub

    <Fact>
    Public Sub BurnAsksForABlankDiscWhenNothingIsCheckedOrTheDiscIsUsed()
        Using desk As New Desk(Party)
            Dim disc As String = desk.NewDisc("used.txt")
            Dim main As Viewer.Viewer = desk.OpenViewer()
            Dim folders As String() = ProgramFolders()

            ' Nothing is checked yet, so this click only asks for files; the second click has a
            ' snapshot checked, finds the used disc and asks for a blank one.
            main.btnBurn.PerformClick()
            main.SnapList.SelectedIndex = 0
            main.SnapList.SetItemChecked(0, True)
            main.btnBurn.PerformClick()

            Assert.Equal({"Viewer: Select files to burn", "Viewer: Insert a blank disc into the drive."}, desk.Shown)
            Assert.Equal("Viewer", main.Text)
            Assert.Equal({"used.txt"}, OnDisc(disc))
            Assert.Equal(folders, ProgramFolders())
        End Using
    End Sub

    <Fact>
    Public Sub BurnDiscAnswersNotReadyWithNoDiscAndShowsAnyOtherError()
        Using desk As New Desk()
            desk.OpenViewer()
            Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
            Environment.SetEnvironmentVariable("IMAPI2_DISC", Nothing)
            Assert.Equal(Viewer.myIMAPI2._DriveState.NOT_READY, New Viewer.myIMAPI2().BurnDisc(missing, 0, False))
            Assert.Empty(desk.Shown)

            Dim disc As String = desk.NewDisc()
            ' A blank disc is now present, but the path to burn doesn't exist, so the test expects
            ' OTHER_ERROR, one box and an untouched disc.
            Assert.Equal(Viewer.myIMAPI2._DriveState.OTHER_ERROR, New Viewer.myIMAPI2().BurnDisc(missing, 0, False))
            Assert.StartsWith("Disc Burner File System: ", desk.Shown.Single())
            Assert.Empty(OnDisc(disc))
        End Using
    End Sub
End Class
