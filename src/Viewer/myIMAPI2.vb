'The classes for IMPAPI2 objects are descibed here:
' http://msdn.microsoft.com/en-us/library/aa363169(v=vs.85).aspx
'There are functional descriptions and code examples at Microsoft:
'http://msdn.microsoft.com/en-us/library/aa364843(v=vs.85).aspx
'The names reflect the object-oriented structure of the MS library.  Ours
'is less OO because of the difficulty of packing and unpacking variables
'passed by reference in COM objects.  However, the call names exactly match.
'You must add an external reference to your project under Vb2010:
' Click Project >> Add Reference >> browse for "system32\imapi2.dll" >> click OK
'Writes to the Disc Drive labeled by subscript: intIndex
Imports System.Runtime.InteropServices.Marshal
Imports System.IO.File
Imports System.String
Imports System.Object
Imports IMAPI2
Imports IMAPI2FS
Imports System.Runtime.InteropServices
Namespace Viewer
Public Class myIMAPI2

    'MAJOR CONSTANTS **********************************************
    Private Const IMAPI_PROFILE_TYPE_CDROM As Integer = 8
    Private Const IMAPI_PROFILE_TYPE_CD_RECORDABLE As Integer = 9
    Private Const IMAPI_PROFILE_TYPE_CD_REWRITABLE As Integer = 10
    Private Const IMAPI_PROFILE_TYPE_DVDROM As Integer = &H10
    Private Const IMAPI_PROFILE_TYPE_DVD_PLUS_RW As Integer = &H1A
    Private Const IMAPI_PROFILE_TYPE_DVD_PLUS_R As Integer = &H1B
    Private Const FsiFileSystemISO9660 As Integer = 1 'Same as IMAPI2FS.FsiFileSystemISO9660
    Private Const fsiFileSystemJoliet As Integer = 2
    Private Const FsiFileSystemUDF As Integer = 4

    Public Enum _DriveState
        NOT_READY = 0
        NOT_BLANK = 1
        OTHER_ERROR = 2
        SUCCESSFUL = 3
    End Enum

    ''' <summary>
    ''' Writes strPath as a UDF image to recorder intIndex. Media that is not blank is refused
    ''' before anything is written. SUCCESSFUL is returned only after Write returns.
    ''' </summary>
    Public Function BurnDisc( _
                    Optional ByVal strPath As String = "C:\BurnTemp", _
                    Optional ByVal intIndex As Integer = 0, _
                    Optional ByVal IncFolder As Boolean = False _
                    ) As _DriveState

        Dim oMaster As MsftDiscMaster2
        Dim strUniqueID As Object
        Dim oFileSystemImage As MsftFileSystemImage
        Dim oBurn As MsftDiscFormat2Data
        Dim oRoot, oResultStream As Object
        Dim oRecorder As MsftDiscRecorder2
        Dim oResultImage As Object

        'Drivers must support the IDiscMaster enumerator interface, creating
        ' two objects is a MS-required redundancy for enumeration.

        oMaster = New MsftDiscMaster2()

        oMaster = New MsftDiscMaster2()
        oRecorder = New MsftDiscRecorder2()
        oBurn = New MsftDiscFormat2Data()
        oFileSystemImage = New MsftFileSystemImage()


        Try
            'DO NOT CHANGE THIS LINE UNLESS YOU MAKE WIDE STRINGS
            ' If oMaster(intIndex) returns something else other than a string, then comparison
            ' to a string goes wrong.  For instance, if it returns a pointer to UDI, then sUDI is
            ' incorrect.  On testing, I was unable to determine why the script examples does not
            ' suffer from the same problem.
            strUniqueID = oMaster.Item(intIndex)

            oRecorder.InitializeDiscRecorder(CStr(strUniqueID))

            ' The media status below is read through this recorder, so it must be assigned first.
            oBurn.Recorder = oRecorder
            oBurn.ClientName = "IMAPI Script"

            ' Any media without the blank flag is refused, including media that can still be
            ' appended to.
            If (oBurn.CurrentMediaStatus And _
             IMAPI_FORMAT2_DATA_MEDIA_STATE.IMAPI_FORMAT2_DATA_MEDIA_STATE_BLANK) = 0 Then

                Return _DriveState.NOT_BLANK
            End If

        Catch ex As Exception
            'This trap occurs only on the oRecorder.InitializeDiscRecorder(sUDI) line
            If InStr(1, ex.Message, "C0AA0202") > 0 Or InStr(1, ex.Message, "C0AA0205") > 0 Then
                Return _DriveState.NOT_READY
            Else
                Dim newmsg As New MsgBoxEX
                newmsg.ShowMsgOK(Viewer, ex.Message, 1, "Disc Burner Initialization")
                Return _DriveState.OTHER_ERROR
            End If
        End Try

        Try
            ' ChooseImageDefaults sets the file systems from the media, so it must run before
            ' FileSystemsToCreate, or it would override the UDF choice.
            oFileSystemImage.ChooseImageDefaults(oRecorder)
            oFileSystemImage.FileSystemsToCreate = IMAPI2FS.FsiFileSystems.FsiFileSystemUDF
            oRoot = oFileSystemImage.Root
            oRoot.AddTree(strPath, IncFolder)
            ' Every tree must be added before this call, because the image stream is built from
            ' the contents of the root at this point.
            oResultImage = oFileSystemImage.CreateResultImage()
            oResultStream = oResultImage.ImageStream
        Catch ex As Exception
            'This trap occurs only on the AddTree command
            If InStr(1, ex.Message, "C0AA0202") > 0 Or InStr(1, ex.Message, "C0AA0205") > 0 Then
                Return _DriveState.NOT_READY
            Else
                Dim newmsg As New MsgBoxEX
                newmsg.ShowMsgOK(Viewer, ex.Message, 1, "Disc Burner File System")
                Return _DriveState.OTHER_ERROR
            End If
        End Try

        Try
            ' Blocks the calling thread until the write finishes or fails.
            oBurn.Write(oResultStream)
        Catch ex As Exception
            'This trap occurs only on the Burn command
            If InStr(1, ex.Message, "C0AA0202") > 0 Or InStr(1, ex.Message, "C0AA0205") > 0 Then
                Return _DriveState.NOT_READY
            Else
                Dim newmsg As New MsgBoxEX
                newmsg.ShowMsgOK(Viewer, ex.Message, 1, "Disc Burner Write")
                Return _DriveState.OTHER_ERROR
            End If
        End Try

        Return _DriveState.SUCCESSFUL
    End Function
End Class
End Namespace
