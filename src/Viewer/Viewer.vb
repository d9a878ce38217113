' Lists the JPEG snapshots in the Snapshots folder and the files in the AVI folder under the
' application's startup directory, previews the selected item, and lets the user open, copy,
' delete or burn the checked items. Each file becomes a ListItem that holds its name along with a
' caption, date, time and location derived from that name. Both lists display DisplayLoc_Date_Cap.
' RefreshSnapshots and RefreshVideos rebuild the lists from disk, once at load and again after
' deletion. Burning copies the checked files into a new GUID-named folder, passes that folder to
' myIMAPI2.BurnDisc, and then deletes the copies and the folder.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO
Imports System

Namespace Viewer
Public Class Viewer

    ''' <summary>
    ''' Immutable record for one list entry; every field is set once in the constructor and only
    ''' read through the properties.
    ''' </summary>
    Public Structure ListItem
        Public Sub New(ByVal fname As String, ByVal caption As String, ByVal fdate As String, ByVal ftime As String)
            _fname = fname
            _caption = caption
            _date = fdate
            _time = ftime
            ' Location is derived from the file name passed in, not from the caption argument.
            _location = LocationFromCaption(fname)
        End Sub
        Public ReadOnly Property DisplayCaption() As String
            Get
                Return _caption
            End Get
        End Property
        Public ReadOnly Property DisplayDate() As String
            Get
                Return _date
            End Get
        End Property
        Public ReadOnly Property DisplayTime() As String
            Get
                Return _time
            End Get
        End Property
        Public ReadOnly Property DisplayCap_Date() As String
            Get
                Return _caption & " " & _date
            End Get
        End Property
        Public ReadOnly Property DisplayLoc_Date_Cap() As String
            Get
                Dim a As String
                ' Trim removes the separator left by an empty part; with _location empty and date
                ' "D" and caption "C", the joined text " D C" is shown as "D C".
                a = _location & " " & _date & " " & _caption
                Return Trim(a)
            End Get
        End Property
        Public ReadOnly Property Filename() As String
            Get
                Return _fname
            End Get
        End Property
        Public ReadOnly Property Location() As String
            Get
                Return _location
            End Get
        End Property
        ' A sorted ListBox may order its items by ToString, so it gives the shown text.
        Public Overrides Function ToString() As String
            Return DisplayLoc_Date_Cap
        End Function
        Private _fname As String
        Private _caption As String
        Private _date As String
        Private _time As String
        Private _location As String


    End Structure


    ''' <summary>
    ''' Each time this form is activated, it tries to bring another top-level window to the front by
    ''' its title; any failure, such as no window with that title, is silently ignored.
    ''' </summary>
    Private Sub Viewer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            AppActivate("CD Writing Wizard")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Viewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Rectangle

        a = My.Computer.Screen.Bounds

        Me.TopMost = True

        ' Hides the player's own controls, so the embedded player acts as a bare preview pane.
        MediaPlayer.uiMode = "none"

        ' Docks the form to the right screen edge, 60 pixels above the bottom; on a 1024x768
        ' screen a 300x400 form lands at Left 724, Top 308.
        Me.Left = a.Right - Me.Width
        Me.Top = a.Bottom - Me.Height - 60

        RefreshSnapshots()
        RefreshVideos()


    End Sub

    ''' <summary>
    ''' Dir$ with a pattern starts a directory scan and each argument-less Dir() returns the next
    ''' match, so the loop ends when no names remain; the list is cleared first so repeated calls do
    ''' not duplicate entries.
    ''' </summary>
    Private Sub RefreshSnapshots()
        Dim FileName As String
        FileName = Dir$(Application.StartupPath & "\Snapshots\*.jpg")

        SnapList.Items.Clear()
        ' The list reads this property of each ListItem for its visible text.
        SnapList.DisplayMember = "DisplayLoc_Date_Cap"
        Do While Len(FileName) <> 0
            Dim a As ListItem
            a = New ListItem(FileName, CaptionFromSnapShot(FileName), DateFromSnapShot(FileName), TimeFromSnapShot(FileName))
            SnapList.Items.Add(a)
            FileName = Dir()   ' Get next entry.
        Loop
    End Sub

    ''' <summary>
    ''' Same scan as for snapshots, but it matches every file in AVI and reuses the snapshot name
    ''' parsers for caption, date and time.
    ''' </summary>
    Private Sub RefreshVideos()
        Dim FileName As String
        FileName = Dir$(Application.StartupPath & "\AVI\*.*")

        VideoList.Items.Clear()
        VideoList.DisplayMember = "DisplayLoc_Date_Cap"
        Do While Len(FileName) <> 0
            Dim a As ListItem
            a = New ListItem(FileName, CaptionFromSnapShot(FileName), DateFromSnapShot(FileName), TimeFromSnapShot(FileName))
            VideoList.Items.Add(a)
            FileName = Dir()   ' Get next entry.
        Loop
    End Sub

    Private Sub SnapList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SnapList.MouseDoubleClick
        Dim lstItem As ListItem

        If SnapList.SelectedIndex > -1 Then
            ' Items are boxed ListItem structures, so the cast unboxes a copy that carries the
            ' file name.
            lstItem = CType(SnapList.Items(SnapList.SelectedIndex), ListItem)  'Cast the generic object as my Structture
            OpenSnapshot(lstItem.Filename)
        End If
    End Sub

    Private Sub VideoList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoList.MouseDoubleClick
        Dim lstItem As ListItem

        If VideoList.SelectedIndex > -1 Then
            lstItem = CType(VideoList.Items(VideoList.SelectedIndex), ListItem)  'Cast the generic object as my Structture
            OpenVideo(lstItem.Filename)
        End If
    End Sub
    ''' <summary>
    ''' Fills the snapshot detail labels and preview for the selected item. The size label reads
    ''' from the copied bitmap, e.g. "640 x 480", and the location label is set only after the image
    ''' has loaded.
    ''' </summary>
    Private Sub SnapList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnapList.SelectedIndexChanged

        Dim lstItem As ListItem
        Dim Snapsht As FileStream = Nothing

        If SnapList.SelectedIndex > -1 Then
            Try
                lstItem = CType(SnapList.Items(SnapList.SelectedIndex), ListItem)  'Cast the generic object as my Structture
                Snapsht = New FileStream(Application.StartupPath & "\Snapshots\" & lstItem.Filename, FileMode.Open)

                dspSnapCaption.Text = lstItem.DisplayCaption
                dspSnapDate.Text = lstItem.DisplayDate
                dspSnapTime.Text = lstItem.DisplayTime

                ' Any failure to open or decode the file is ignored, and the labels already set
                ' stay as they are. The preview gets a copy, as the decoded image needs its
                ' stream, which is closed below.
                Using picture As Image = Image.FromStream(Snapsht)
                    dspSnapImage.Image = New Bitmap(picture)
                End Using
                dspSnapSize.Text = dspSnapImage.Image.Width.ToString & " x " & dspSnapImage.Image.Height.ToString

                dspLocation.Text = lstItem.Location

                Snapsht.Close()
            Catch ex As Exception
                ' Closes the stream on the failure path; the success path closes it after the
                ' labels are set.
                If Snapsht IsNot Nothing Then Snapsht.Close()
            End Try

        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Shows the SnapShot window before loading the full path of the image into it.
    ''' </summary>
    Private Sub OpenSnapshot(ByVal filename As String)
        Dim Snapsht As SnapShot
        Snapsht = New SnapShot()
        Snapsht.Show()
        Snapsht.LoadImage(Application.StartupPath & "\Snapshots\" & filename)
    End Sub

    Private Sub OpenVideo(ByVal filename As String)
        Dim MediaWin As VideoPlayer
        MediaWin = New VideoPlayer()
        MediaWin.Show()
        ' With autoStart enabled before the URL is assigned, playback begins as soon as the file
        ' is set.
        MediaWin.MediaPlayer.settings.autoStart = True
        MediaWin.MediaPlayer.URL = Application.StartupPath & "\AVI\" & filename
    End Sub

    ''' <summary>
    ''' Burns the checked items. It copies them into a fresh session folder, calls BurnDisc, reports
    ''' the result and always removes the folder afterwards.
    ''' </summary>
    Private Sub btnBurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBurn.Click
        Dim iptr As Integer
        Dim path As String
        path = CreateBurnSessionDir()

        Dim burnState As Integer

        ' An empty path means CreateBurnSessionDir failed and has already shown the error.
        If path = "" Then
            Exit Sub
        End If

        If SnapList.CheckedItems.Count > 0 Then
            ' Releases the preview bitmap before files are copied.
            If dspSnapImage.Image IsNot Nothing Then dspSnapImage.Image.Dispose()
            dspSnapImage.Image = Nothing
            ' burnState changes from 0 only when at least one list has checked items; this is how
            ' the code detects an empty selection.
            burnState = 1
            For iptr = 0 To SnapList.CheckedItems.Count - 1
                FileCopy(Application.StartupPath & "\Snapshots\" & CType(SnapList.CheckedItems.Item(iptr), ListItem).Filename, path & "\" & CType(SnapList.CheckedItems.Item(iptr), ListItem).Filename)
            Next
        End If
        If VideoList.CheckedItems.Count > 0 Then
            ' Unloads the preview player before its folder's files are copied.
            MediaPlayer.close()
            MediaPlayer.URL = ""
            burnState = 1
            For iptr = 0 To VideoList.CheckedItems.Count - 1
                FileCopy(Application.StartupPath & "\AVI\" & CType(VideoList.CheckedItems.Item(iptr), ListItem).Filename, path & "\" & CType(VideoList.CheckedItems.Item(iptr), ListItem).Filename)
            Next
        End If

        If burnState = 0 Then
            MsgBox("Select files to burn", MsgBoxStyle.Information, "Viewer")
            ' Nothing was copied, so the session folder is still empty and RmDir can remove it.
            RmDir(path)
            Exit Sub
        End If

        Dim burn As myIMAPI2

        Text = "Viewer - Burning to disc [IN-PROGRESS]"
        burn = New myIMAPI2
        ' NOT_BLANK and NOT_READY give the same prompt; OTHER_ERROR only resets the title; any
        ' other returned state leaves the in-progress title in place.
        Select Case burn.BurnDisc(path, 0, False)
            Case myIMAPI2._DriveState.NOT_BLANK
                MsgBox("Insert a blank disc into the drive.", MsgBoxStyle.Critical, "Viewer")
                Text = "Viewer"
            Case myIMAPI2._DriveState.NOT_READY
                MsgBox("Insert a blank disc into the drive.", MsgBoxStyle.Critical, "Viewer")
                Text = "Viewer"
            Case myIMAPI2._DriveState.OTHER_ERROR
                Text = "Viewer"
            Case myIMAPI2._DriveState.SUCCESSFUL
                Text = "Viewer - [SUCCESSFUL]"
                MsgBox("Burn Complete", MsgBoxStyle.OkOnly, "Media Viewer")
        End Select

        Try
            ' Cleanup runs whatever the burn result. The copies are deleted first because RmDir
            ' only removes an empty folder, and each step reports its own failure.
            Kill(path & "\*.*")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Removing Temp Disc Files")
        End Try
        Try
            RmDir(path)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Removing Temp Disc Directory")
        End Try

    End Sub

    ''' <summary>
    ''' Creates a uniquely named folder under the startup path for one burn session. It returns the
    ''' folder's path, or "" after showing the error if MkDir fails.
    ''' </summary>
    Private Function CreateBurnSessionDir() As String
        Dim destpath As String
        Try
            destpath = Application.StartupPath & "\" & Guid.NewGuid.ToString
            MkDir(destpath)
            CreateBurnSessionDir = destpath

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            CreateBurnSessionDir = ""
        End Try
    End Function

    Private Sub VideoList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoList.SelectedIndexChanged
        Dim lstItem As ListItem

        If VideoList.SelectedIndex > -1 Then
            lstItem = CType(VideoList.Items(VideoList.SelectedIndex), ListItem)  'Cast the generic object as my Structture

            Try
                dspVideoCaption.Text = lstItem.DisplayCaption
                dspVideoDate.Text = lstItem.DisplayDate
                dspVideoTime.Text = lstItem.DisplayTime

                ' Setting the URL loads the file into the control-less preview player.
                MediaPlayer.URL = Application.StartupPath & "\AVI\" & lstItem.Filename
                dspLocationAVI.Text = lstItem.Location
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sets every snapshot's check mark to match this box, so clearing it unchecks them all.
    ''' </summary>
    Private Sub chkSelectAllJPG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAllJPG.CheckedChanged
        Dim iptr As Integer

        For iptr = 0 To SnapList.Items.Count - 1
            SnapList.SetItemChecked(iptr, chkSelectAllJPG.Checked)
        Next
    End Sub

    Private Sub chkSelectAllAVI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAllAVI.CheckedChanged
        Dim iptr As Integer

        For iptr = 0 To VideoList.Items.Count - 1
            VideoList.SetItemChecked(iptr, chkSelectAllAVI.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Opens the selected snapshot, the same action as double-clicking it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lstItem As ListItem

        If SnapList.SelectedIndex > -1 Then
            lstItem = CType(SnapList.Items(SnapList.SelectedIndex), ListItem)  'Cast the generic object as my Structture
            OpenSnapshot(lstItem.Filename)
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected video, the same action as double-clicking it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim lstItem As ListItem

        If VideoList.SelectedIndex > -1 Then
            lstItem = CType(VideoList.Items(VideoList.SelectedIndex), ListItem)  'Cast the generic object as my Structture
            OpenVideo(lstItem.Filename)
        End If
    End Sub

    ''' <summary>
    ''' Copies the checked items into a folder the user picks. If the chosen drive is a CD-ROM, the
    ''' burn routine runs instead.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim folderdlg As FolderBrowserDialog
        Dim did As System.IO.DriveInfo
        Dim driveName As String
        Dim destpath As String

        Dim nochecks As Boolean = True
        folderdlg = New FolderBrowserDialog()

        If SnapList.CheckedItems.Count = 0 And VideoList.CheckedItems.Count = 0 Then
            MsgBoxEX.ShowMsgOK(Me, "Check items to copy", 2, "File Copy")
            Return
        End If

        folderdlg.RootFolder = Environment.SpecialFolder.MyComputer
        folderdlg.Description = "Select the destination to copy files..."
        If folderdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Takes the drive letter from the first two characters of the chosen path, e.g.
            ' "E:\Backup" gives "E:".
            driveName = Microsoft.VisualBasic.Left(folderdlg.SelectedPath, 2)
            did = My.Computer.FileSystem.GetDriveInfo(driveName)

            Select Case did.DriveType
                Case System.IO.DriveType.CDRom
                    btnBurn_Click(sender, e)
                Case Else

                    destpath = folderdlg.SelectedPath
                    ' Ensures the path ends in a separator: "E:\Backup" becomes "E:\Backup\",
                    ' while a root such as "E:\" is left as it is.
                    If Microsoft.VisualBasic.Right(destpath, 1) <> "\" Then destpath &= "\"

                    ' Both copy loops share one Try, so the first failed copy stops all remaining
                    ' copies, including the videos, and shows its message.
                    Try
                        If SnapList.CheckedItems.Count > 0 Then
                            For iptr = 0 To SnapList.CheckedItems.Count - 1
                                FileCopy(Application.StartupPath & "\Snapshots\" & CType(SnapList.CheckedItems.Item(iptr), ListItem).Filename, destpath & CType(SnapList.CheckedItems.Item(iptr), ListItem).Filename)
                            Next
                            nochecks = False
                        End If
                        If VideoList.CheckedItems.Count > 0 Then
                            For iptr = 0 To VideoList.CheckedItems.Count - 1
                                FileCopy(Application.StartupPath & "\AVI\" & CType(VideoList.CheckedItems.Item(iptr), ListItem).Filename, destpath & CType(VideoList.CheckedItems.Item(iptr), ListItem).Filename)
                            Next
                            nochecks = False
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Viewer")
                    End Try

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Deletes the checked files from disk, then rebuilds both lists so that entries deleted before
    ''' any failure disappear.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim iPtr As Integer
        Dim fname As String = ""
        Dim ntotcheck As Integer

        ntotcheck = SnapList.CheckedItems.Count + VideoList.CheckedItems.Count
        If ntotcheck = 0 Then
            MsgBoxEX.ShowMsgOK(Me, "Put a check next to items you want to delete.", 2, "Viewer")
            Exit Sub
        End If


        ' Snapshots and videos each have their own Try, so a failed snapshot deletion still lets
        ' the video deletion run.
        Try
            If SnapList.CheckedItems.Count > 0 Then
                ' Drops the preview image before any files are deleted.
                If dspSnapImage.Image IsNot Nothing Then dspSnapImage.Image.Dispose()
                dspSnapImage.Image = Nothing
                For iPtr = 0 To SnapList.CheckedItems.Count - 1
                    fname = CType(SnapList.CheckedItems.Item(iPtr), ListItem).Filename
                    Kill(Application.StartupPath & "\Snapshots\" & fname)
                Next

            End If
        Catch ex As System.IO.IOException
            ' fname still holds the name being deleted when the error occurred, so the message
            ' names that file.
            MsgBoxEX.ShowMsgOK(Me, "Error deleting " & fname & "." & vbCrLf & vbCrLf & "Snapshot may be open in another window.", 0, "Viewer")
        Catch ex As Exception
            MsgBoxEX.ShowMsgOK(Me, ex.Message, 0, "Viewer")
        End Try

        Try
            If VideoList.CheckedItems.Count > 0 Then
                ' Unloads the preview video before any files are deleted.
                MediaPlayer.close()
                MediaPlayer.URL = ""
                For iPtr = 0 To VideoList.CheckedItems.Count - 1
                    fname = CType(VideoList.CheckedItems.Item(iPtr), ListItem).Filename
                    Kill(Application.StartupPath & "\AVI\" & fname)
                Next


            End If

        Catch ex As System.IO.IOException
            MsgBoxEX.ShowMsgOK(Me, "Error deleting " & fname & "." & vbCrLf & vbCrLf & "Video may be open in another window.", 0, "Viewer")
        Catch ex As Exception
            MsgBoxEX.ShowMsgOK(Me, ex.Message, 0, "Viewer")
        End Try


        ' Both lists are rebuilt from what remains on disk, which also clears all check marks.
        RefreshSnapshots()
        RefreshVideos()

    End Sub
End Class
End Namespace
