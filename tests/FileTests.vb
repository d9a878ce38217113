Imports System.Linq

Public Class FileTests
    Const Party As String = "261512_101530(Party_Home).jpg"
    Const Beach As String = "261411_090000(Beach_Coast).jpg"
    Const Dance As String = "261512_120000(Dance_Hall).avi"
    Const Walk As String = "261312_130000(Walk_Park).avi"

    ''' <summary>
    ''' Sorted names of the files at the top level of one folder.
    ''' </summary>
    Private Shared Function Names(folder As String) As String()
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub SelectAllChecksAndUnchecksEveryItemOfItsOwnList()
        Using desk As New Desk(Party, Beach, Dance, Walk)
            Dim main As Viewer.Viewer = desk.OpenViewer()

            ' Each Select All box acts only on its own list; with two snapshots and two videos,
            ' counts of 2 and 0 show that the other list was untouched.
            main.chkSelectAllJPG.Checked = True
            Assert.Equal({2, 0}, {main.SnapList.CheckedItems.Count, main.VideoList.CheckedItems.Count})
            main.chkSelectAllAVI.Checked = True
            main.chkSelectAllJPG.Checked = False
            Assert.Equal({0, 2}, {main.SnapList.CheckedItems.Count, main.VideoList.CheckedItems.Count})
        End Using
    End Sub

    <Fact>
    Public Sub CopyCopiesTheCheckedFilesIntoTheChosenFolder()
        Using desk As New Desk(Party, Beach, Dance, Walk)
            Dim main As Viewer.Viewer = desk.OpenViewer()
            ' A new folder, which Desk's timer picks in the Browse For Folder tree.
            desk.FolderToChoose = Path.Combine(Path.GetTempPath(), "copy-" & Guid.NewGuid().ToString())
            Directory.CreateDirectory(desk.FolderToChoose)

            ' Nothing is checked, so this click only shows a box, and the main window stays
            ' disabled until Desk answers it; the wait keeps the next steps from acting on a
            ' disabled window.
            main.Button4.PerformClick()
            Desk.WaitUntil(Function() main.Enabled)
            main.SnapList.SetItemChecked(main.SnapList.FindString("Home"), True)
            main.VideoList.SetItemChecked(main.VideoList.FindString("Hall"), True)
            main.Button4.PerformClick()

            Assert.Equal({"File Copy: Check items to copy", "Browse For Folder"}, desk.Shown)
            ' Only the checked Home snapshot and Hall video are copied.
            Assert.Equal({Party, Dance}, Names(desk.FolderToChoose))
            Directory.Delete(desk.FolderToChoose, True)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCheckedFilesAndRebuildsTheLists()
        Using desk As New Desk(Party, Beach, Dance, Walk)
            Dim main As Viewer.Viewer = desk.OpenViewer()

            main.Button3.PerformClick()
            Desk.WaitUntil(Function() main.Enabled)
            main.chkSelectAllJPG.Checked = True
            main.VideoList.SetItemChecked(main.VideoList.FindString("Hall"), True)
            ' With both snapshots and the Hall video checked, this click deletes them without
            ' asking again, since only one box is expected in Shown.
            main.Button3.PerformClick()

            Assert.Equal({"Viewer: Put a check next to items you want to delete."}, desk.Shown)
            Assert.Empty(Names(Desk.Snapshots))
            Assert.Equal({Walk}, Names(Desk.Videos))
            Assert.Empty(main.SnapList.Items)
            ' The lists are rebuilt from the folders, so only the Walk clip is left.
            Assert.Equal({"Park 13/12/2026 Walk"}, Desk.Listed(main.VideoList))
        End Using
    End Sub

    <Fact>
    Public Sub CloseClosesTheMainWindow()
        Using desk As New Desk()
            Dim main As Viewer.Viewer = desk.OpenViewer()

            main.btnCancel.PerformClick()

            ' btnCancel is expected to close the window and dispose it.
            Assert.True(main.IsDisposed)
        End Using
    End Sub
End Class
