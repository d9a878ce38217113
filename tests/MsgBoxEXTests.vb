''' <summary>
''' Checks that ShowMsg returns while its box is still open, with the owner disabled until Desk's
''' timer answers the box. It also checks that each ShowMsg variant returns 1 or 2 according to the
''' button Desk presses, and that "Message" is the title when none is given.
''' </summary>
Public Class MsgBoxEXTests
    <Fact>
    Public Sub TheBoxDisablesItsOwnerUntilItClosesAndAnswersWithTheButtonPressed()
        Using desk As New Desk()
            Dim owner As New Form()
            owner.Show()

            Dim box As New Viewer.MsgBoxEX()
            box.ShowMsg(owner, "Saved", 0, "Note")
            Assert.False(owner.Enabled)
            Desk.WaitUntil(Function() box.IsDisposed AndAlso owner.Enabled)

            Call New Viewer.MsgBoxEX().ShowMsgOK(owner, "Done", 0, "Info")
            Assert.Equal(1, New Viewer.MsgBoxEX().ShowMsgYESNO(owner, "Keep it?", 0))
            desk.Press = 2
            Assert.Equal(2, New Viewer.MsgBoxEX().ShowMsgOKCANCEL(owner, "Go on?", 0, "Ask"))

            Assert.Equal({"Note: Saved", "Info: Done", "Message: Keep it?", "Ask: Go on?"}, desk.Shown)
            Desk.WaitUntil(Function() owner.Enabled)
        End Using
    End Sub
End Class
