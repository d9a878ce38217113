' A skinned message dialog that disables its owner form and shows a message with one of three
' icons. Three of its four entry points then block the caller until the user answers. They wait in
' a Sleep(1) loop on the shared Unloading flag. The button handlers and FormClosing set that flag,
' store an answer code in Selection and re-enable the owner. A 250 ms timer closes the form once
' the flag is set.
Namespace Viewer
Public Class MsgBoxEX
    ''' <summary>
    ''' Set by either button or by closing the form; each blocking ShowMsg* polls it, and Timer_Tick
    ''' closes the form once it is true.
    ''' </summary>
    Dim Unloading As Boolean
    ''' <summary>
    ''' Answer code: the OK/YES handler stores 1; the CANCEL/NO handler and FormClosing store 2.
    ''' </summary>
    Dim Selection As Integer
    Dim caller As Form

    Private Sub MsgBoxEX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window some other way counts as a cancel and still re-enables the owner, so
        ' a waiting caller is not left disabled.
        Selection = 2
        Unloading = True
        caller.Enabled = True
    End Sub

    Private Sub MsgBoxEX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The close happens on the next tick, so the form may stay up to a quarter second after a
        ' click.
        Timer.Interval = 250
        Timer.Enabled = True
        Beep()
    End Sub

    ''' <summary>
    ''' Returns right after showing. Only OK is shown, moved into the CANCEL button's position, and
    ''' the owner stays disabled until the user answers.
    ''' </summary>
    Public Sub ShowMsg(ByVal howner As Form, ByVal Msg As String, ByVal ImgIndex As Integer, Optional ByVal Prompt As String = "Message")
        caller = howner
        Me.Owner = caller
        caller.Enabled = False
        btnOK.Visible = True
        btnCANCEL.Visible = False
        btnOK.Left = btnCANCEL.Left
        Me.Text = Prompt
        TextBox.Text = Msg
        ' ImgIndex 0, 1 or 2 picks a skin image; any other value leaves Pic as it was.
        Select Case ImgIndex
            Case 0
                Pic.Image = LoadSkin("image08.png")
            Case 1
                Pic.Image = LoadSkin("image09.png")
            Case 2
                Pic.Image = LoadSkin("image10.png")
        End Select

        Me.Show()
    End Sub

    ''' <summary>
    ''' Same setup as ShowMsg, but it does not return until Unloading is set. howner is assigned to
    ''' Form members, so it must be a Form at run time.
    ''' </summary>
    Public Sub ShowMsgOK(ByVal howner As Object, ByVal Msg As String, ByVal ImgIndex As Integer, Optional ByVal Prompt As String = "Message")
        caller = howner
        Me.Owner = caller
        caller.Enabled = False
        btnOK.Visible = True
        btnCANCEL.Visible = False
        btnOK.Left = btnCANCEL.Left
        Me.Text = Prompt
        TextBox.Text = Msg
        Select Case ImgIndex
            Case 0
                Pic.Image = LoadSkin("image08.png")
            Case 1
                Pic.Image = LoadSkin("image09.png")
            Case 2
                Pic.Image = LoadSkin("image10.png")
        End Select

        Me.Show()

        Do
            Sleep(1)
        Loop Until Unloading
    End Sub

    ''' <summary>
    ''' Relabels the two buttons YES and NO, shows both, and returns Selection after the wait loop
    ''' ends.
    ''' </summary>
    Public Function ShowMsgYESNO(ByVal howner As Object, ByVal Msg As String, ByVal ImgIndex As Integer, Optional ByVal Prompt As String = "Message") As Integer
        caller = howner
        Me.Owner = caller
        caller.Enabled = False
        btnOK.Text = "YES"
        btnCANCEL.Text = "NO"

        btnOK.Visible = True
        btnCANCEL.Visible = True
        Me.Text = Prompt
        TextBox.Text = Msg
        Select Case ImgIndex
            Case 0
                Pic.Image = LoadSkin("image08.png")
            Case 1
                Pic.Image = LoadSkin("image09.png")
            Case 2
                Pic.Image = LoadSkin("image10.png")
        End Select

        Me.Show()

        Do
            Sleep(1)
        Loop Until Unloading
        Return Selection

    End Function

    ''' <summary>
    ''' Same as ShowMsgYESNO but with the labels OK and CANCEL.
    ''' </summary>
    Public Function ShowMsgOKCANCEL(ByVal howner As Object, ByVal Msg As String, ByVal ImgIndex As Integer, Optional ByVal Prompt As String = "Message") As Integer
        caller = howner
        Me.Owner = caller
        caller.Enabled = False
        btnOK.Text = "OK"
        btnCANCEL.Text = "CANCEL"

        btnOK.Visible = True
        btnCANCEL.Visible = True
        Me.Text = Prompt
        TextBox.Text = Msg
        Select Case ImgIndex
            Case 0
                Pic.Image = LoadSkin("image08.png")
            Case 1
                Pic.Image = LoadSkin("image09.png")
            Case 2
                Pic.Image = LoadSkin("image10.png")
        End Select

        Me.Show()

        Do
            Sleep(1)
        Loop Until Unloading
        Return Selection

    End Function

    ''' <summary>
    ''' The buttons record the answer and re-enable the owner before ShowMsg* returns; Timer_Tick
    ''' does the closing.
    ''' </summary>
    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Selection = 2
        Unloading = True
        caller.Enabled = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Selection = 1
        Unloading = True
        caller.Enabled = True
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If Unloading Then Me.Close()
        ' Reapplied on every tick so the dialog stays above other windows.
        Me.TopMost = True
    End Sub

End Class
End Namespace
