' Helpers for the viewer: loading skin images from a "skin" folder relative to the working
' directory, checking whether files and folders exist, pausing without freezing the UI, and
' reading caption, location, date and time out of snapshot filenames. The caption and location
' parsers split the name at "(" and the first "_" after it. The date and time parsers read fixed
' character positions, show any parse error in a MsgBoxEX over Viewer, and return "".
#Region "Imports"

Imports System.IO
Imports AxWMPLib

#End Region

Namespace Viewer
Module Globals

    ''' <summary>
    ''' Returns Nothing when the file is missing, so callers must handle a null image.
    ''' </summary>
    Public Function LoadSkin(fname As String) As Image
        If FileExists("skin\" + fname) Then
            Return Image.FromFile("skin\" + fname)
        Else
            Return Nothing
        End If
    End Function
    Public Function FileExists(FileFullPath As String) As Boolean
        Dim objFileInfo As New IO.FileInfo(FileFullPath)
        Return objFileInfo.Exists
    End Function
    Public Function FolderExists(FolderPath As String) As Boolean
        Dim objDirInfo As New IO.DirectoryInfo(FolderPath)
        Return objDirInfo.Exists
    End Function

    ''' <summary>
    ''' Busy-waits while pumping messages, so event handlers can run during the pause. For example,
    ''' msec 250 waits 2,500,000 ticks.
    ''' </summary>
    Public Sub Sleep(ByVal msec As Single)
        Dim starttime As Long
        Dim nowtime As Date
        nowtime = Now
        starttime = nowtime.Ticks
        Do
            Application.DoEvents()
            nowtime = Now
        Loop Until (nowtime.Ticks - starttime > msec * TimeSpan.TicksPerMillisecond)
    End Sub
    ''' <summary>
    ''' "a(Cam_Door).jpg" gives "(" at 2, "_" at 6 and ")" at 11, so Mid(7, 4) returns "Door". With
    ''' no ")", it returns the rest of the name.
    ''' </summary>
    Public Function LocationFromCaption(filename As String) As String
        Dim firstPos As Integer = InStr(1, filename, "(")
        If firstPos = 0 Then Return ""
        Dim secondPos As Integer = InStr(firstPos, filename, "_")
        If secondPos = 0 Then Return ""
        Dim endPos As Integer = InStr(secondPos, filename, ")")
        If endPos = 0 Then endPos = filename.Length + 1
        Return Mid(filename, secondPos + 1, endPos - secondPos - 1)
    End Function
    ''' <summary>
    ''' The same name gives Mid(3, 3), which is "Cam". An empty result such as "(_x" falls back to
    ''' the whole filename.
    ''' </summary>
    Public Function CaptionFromSnapShot(filename As String) As String
        Dim firstPos As Integer = InStr(1, filename, "(")
        If firstPos = 0 Then Return ""
        Dim secondPos As Integer = InStr(firstPos, filename, "_")
        If secondPos = 0 Then secondPos = filename.Length + 1
        CaptionFromSnapShot = Mid(filename, firstPos + 1, secondPos - firstPos - 1)
        If CaptionFromSnapShot.Length = 0 Then CaptionFromSnapShot = filename
    End Function
    ''' <summary>
    ''' Characters 1-2 are the year, 3-4 the day and 5-6 the month, read in that order whatever the
    ''' current culture; the date is shown in its short form. On failure it shows a message and
    ''' returns "".
    ''' </summary>
    Public Function DateFromSnapShot(filename As String) As String
        Dim YY As String = Left(filename, 2)
        Dim DD As String = Mid(filename, 3, 2)
        Dim MM As String = Mid(filename, 5, 2)
        Try
            Dim datestring As Date = Date.ParseExact(DD + MM + YY, "ddMMyy", Nothing)
            DateFromSnapShot = Format(datestring, "d")
        Catch ex As Exception
            Dim newmessage As New MsgBoxEX()
            newmessage.ShowMsgOK(Viewer, ex.Message, 1, "Error")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Character 7 is skipped. CDate parses in the current culture, and "T" formats the result as a
    ''' long time.
    ''' </summary>
    Public Function TimeFromSnapShot(filename As String) As String
        Dim hh As String = Mid(filename, 8, 2)
        Dim mi As String = Mid(filename, 10, 2)
        Dim ss As String = Mid(filename, 12, 2)
        Try
            Dim timestring As Date = CDate(hh + ":" + mi + ":" + ss)
            TimeFromSnapShot = Format(timestring, "T")
        Catch ex As Exception
            Dim newmessage As New MsgBoxEX()
            newmessage.ShowMsgOK(Viewer, ex.Message, 1, "Error")
            Return ""
        End Try
    End Function
End Module
End Namespace
