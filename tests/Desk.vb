Imports System.Drawing
Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Lays the program's folders out as a user would and answers its dialogs: every box it shows is
' written down in Shown as "Title: message" and answered with Press (1 = OK or YES, 2 = CANCEL
' or NO); a folder dialog is answered with FolderToChoose, picked in its tree.
Public Class Desk
    Implements IDisposable

    ''' <summary>
    ''' Both folders sit under the program's start-up folder; the constructor empties them and
    ''' Dispose deletes them.
    ''' </summary>
    Public Shared ReadOnly Snapshots As String = Path.Combine(Application.StartupPath, "Snapshots")
    Public Shared ReadOnly Videos As String = Path.Combine(Application.StartupPath, "AVI")

    Public ReadOnly Shown As New List(Of String)
    Public Property Press As Integer = 1
    Public Property FolderToChoose As String
    Private disc As String
    ''' <summary>
    ''' Boxes already recorded and answered, so a box that is still open on a later tick isn't
    ''' written down or pressed twice.
    ''' </summary>
    Private ReadOnly answered As New HashSet(Of Form)
    ''' <summary>
    ''' Polls every 50 ms for new dialogs; being a forms timer, it ticks only while a message loop
    ''' runs, such as a modal box's loop or WaitUntil's.
    ''' </summary>
    Private WithEvents Clock As New Timer With {.Interval = 50}

    Public Sub New(ParamArray files As String())
        ' en-GB makes dates show day first, as 15/12/2026, which the tests expect.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        For Each folder As String In {Snapshots, Videos}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            Directory.CreateDirectory(folder)
        Next
        For Each name As String In files
            If name.EndsWith(".jpg") Then
                Using picture As New Bitmap(640, 480)
                    picture.Save(Path.Combine(Snapshots, name), Imaging.ImageFormat.Jpeg)
                End Using
            Else
                File.WriteAllText(Path.Combine(Videos, name), "video")
            End If
        Next
        Clock.Start()
    End Sub

    ' An empty folder is a blank disc in the IMAPI2 stand-in's drive; one that holds files, a used one.
    Public Function NewDisc(ParamArray files As String()) As String
        ' A new folder each time, so no earlier test's files make the disc look used.
        disc = Path.Combine(Path.GetTempPath(), "disc-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(disc)
        For Each name As String In files
            File.WriteAllText(Path.Combine(disc, name), "old")
        Next
        Environment.SetEnvironmentVariable("IMAPI2_DISC", disc)
        Return disc
    End Function

    ' The main window, made and shown as My.Application makes and shows it.
    Public Function OpenViewer() As Viewer.Viewer
        Dim main As Viewer.Viewer = My.Forms.Viewer
        main.Show()
        ' Lets the messages queued by showing the window be handled before the test reads it.
        Application.DoEvents()
        Return main
    End Function

    Public Shared Function Listed(list As ListBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(item) list.GetItemText(item)).ToArray()
    End Function

    Public Shared Sub DoubleClick(list As ListBox)
        ' OnMouseDoubleClick is protected, so it is called through reflection to raise
        ' MouseDoubleClick as a real left double-click would.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New MouseEventArgs(MouseButtons.Left, 2, 10, 5, 0)})
    End Sub

    Public Shared Function OpenForm(Of T As Form)() As T
        ' Single fails the test if no window of that type is open, or if more than one is.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Public Shared Sub WaitUntil(condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(10)
        ' Pumps messages for up to ten seconds; the final assert turns a timeout into a test
        ' failure.
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
        Loop
        Assert.True(condition())
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        ' Copied to a list first, because answering a box can close it and change OpenForms during
        ' the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If answered.Contains(box) Then Continue For
            If TypeOf box Is Viewer.MsgBoxEX Then
                Dim ex As Viewer.MsgBoxEX = box
                Shown.Add(box.Text & ": " & ex.TextBox.Text)
                If Press = 1 Then ex.btnOK.PerformClick() Else ex.btnCANCEL.PerformClick()
            ElseIf box.GetType().Name = "MessageBoxForm" Then
                Shown.Add(box.Text & ": " & box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                box.Controls.OfType(Of Button)().First().PerformClick()
            ElseIf box.Text = "Browse For Folder" Then
                Shown.Add(box.Text)
                ChooseFolder(box)
            Else
                ' Other windows, such as the viewer itself, are left unmarked and looked at again
                ' on the next tick.
                Continue For
            End If
            answered.Add(box)
        Next
    End Sub

    ' Opens the tree from the root disk down to FolderToChoose, selects it and presses OK.
    Private Sub ChooseFolder(dialog As Form)
        Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().Single()
        ' Nodes(0).Nodes(0) is taken as the root disk; each slash-separated part of the path is
        ' then found by its node text, and First fails if a part isn't there.
        Dim node As TreeNode = tree.Nodes(0).Nodes(0)
        For Each part As String In FolderToChoose.Trim("/"c).Split("/"c)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(child) child.Text = part)
        Next
        tree.SelectedNode = node
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Waits, with the clock still answering, until every MsgBoxEX has closed; only then do the
        ' clock stop and the other windows close.
        WaitUntil(Function() Not Application.OpenForms.OfType(Of Viewer.MsgBoxEX)().Any())
        Clock.Stop()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        Application.DoEvents()
        Directory.Delete(Snapshots, True)
        Directory.Delete(Videos, True)
        ' Clearing IMAPI2_DISC leaves the next test with no disc unless it makes one.
        If disc IsNot Nothing Then Directory.Delete(disc, True)
        Environment.SetEnvironmentVariable("IMAPI2_DISC", Nothing)
    End Sub
End Class
