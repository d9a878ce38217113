' Stand-in for the IMAPI2 disc recorder COM classes, which only Windows has. There is one drive,
' and its disc is the folder of this machine that the environment variable IMAPI2_DISC names:
' no such folder, no disc in the drive; an empty folder, a blank disc.
Imports System.Runtime.InteropServices

Namespace IMAPI2
Public Class MsftDiscMaster2
    Friend Const DriveId As String = "IMAPI2_DISC stand-in drive"

    Default Public ReadOnly Property Item(index As Integer) As String
        Get
            If index <> 0 Then Throw New ArgumentOutOfRangeException("index", "There is one drive, index 0.")
            Return DriveId
        End Get
    End Property
End Class

Public Class MsftDiscRecorder2
    Public Sub InitializeDiscRecorder(recorderUniqueId As String)
        If recorderUniqueId <> MsftDiscMaster2.DriveId Then Throw New ArgumentException("No drive has the id " & recorderUniqueId)
    End Sub

    Friend Function DiscFolder() As String
        Dim folder As String = Environment.GetEnvironmentVariable("IMAPI2_DISC")
        If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then
            Throw New COMException("There is no disc in the drive. (0xC0AA0202)", &HC0AA0202)
        End If
        Return folder
    End Function
End Class

Public Class MsftDiscFormat2Data
    Private Const MediaBlank As Integer = 2
    Private Const MediaAppendable As Integer = 4

    Public Property Recorder As MsftDiscRecorder2
    Public Property ClientName As String

    Public ReadOnly Property CurrentMediaStatus As Integer
        Get
            If Directory.GetFileSystemEntries(Recorder.DiscFolder()).Length > 0 Then Return MediaAppendable
            Return MediaBlank
        End Get
    End Property

    ' Puts each file of the image onto the disc, under its path in the image.
    Public Sub Write(data As IDictionary(Of String, String))
        Dim disc As String = Recorder.DiscFolder()
        For Each item As KeyValuePair(Of String, String) In data
            Dim target As String = Path.Combine(disc, item.Key)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(item.Value, target)
        Next
    End Sub
End Class
End Namespace

Namespace IMAPI2FS
Public Class MsftFileSystemImage
    Private _recorder As IMAPI2.MsftDiscRecorder2

    Public Property FileSystemsToCreate As Integer
    Public ReadOnly Property Root As New FsiDirectoryItem

    Public Sub ChooseImageDefaults(recorder As IMAPI2.MsftDiscRecorder2)
        _recorder = recorder
    End Sub

    Public Function CreateResultImage() As FileSystemImageResult
        Return New FileSystemImageResult With {.ImageStream = New Dictionary(Of String, String)(Root.Files)}
    End Function
End Class

' The image's files: each path in the image with the file it is read from.
Public Class FsiDirectoryItem
    Friend ReadOnly Files As New Dictionary(Of String, String)

    Public Sub AddTree(sourceDirectory As String, includeBaseDirectory As Boolean)
        Dim source As String = sourceDirectory.Replace("\"c, "/"c).TrimEnd("/"c)
        Dim baseDir As String = If(includeBaseDirectory, Path.GetFileName(source), "")
        For Each file As String In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            Files(Path.Combine(baseDir, file.Substring(source.Length + 1))) = file
        Next
    End Sub
End Class

Public Class FileSystemImageResult
    Public Property ImageStream As IDictionary(Of String, String)
End Class
End Namespace
