' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), which only Windows has.
' It decodes no video: it holds the clip that URL names and shows that clip's file name.
Namespace AxWMPLib
Public Class AxWindowsMediaPlayer
    Inherits Label
    Implements ComponentModel.ISupportInitialize

    Private _url As String = ""

    Public Sub New()
        BackColor = Drawing.Color.Black
        ForeColor = Drawing.Color.White
        TextAlign = Drawing.ContentAlignment.MiddleCenter
    End Sub

    Public Property OcxState As AxHost.State
    Public Property uiMode As String = "full"
    Public ReadOnly Property settings As New WMPSettings

    Public Property URL As String
        Get
            Return _url
        End Get
        Set(value As String)
            _url = value
            Text = Path.GetFileName(value)
        End Set
    End Property

    Public Sub close()
        URL = ""
    End Sub

    Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

Public Class WMPSettings
    Public Property autoStart As Boolean = True
End Class
End Namespace
