''' <summary>
''' Checks that a left-button drag moves an LED control by exactly the mouse distance. Pressing at
''' (5, 5) and moving to (25, 15) shifts it by (20, 10). A right-button drag afterwards leaves the
''' control where the left drag put it.
''' </summary>
Public Class ResizeControlTests

    <Fact>
    Public Sub LeftDragMovesTheLEDByTheMouseDistanceOtherButtonsDoNot()
        Using frm As frmMain = ShowMain()
            Dim oLED As Control = frm.Panel1.Controls(0)
            Dim oStart As Point = oLED.Location
            Mouse(oLED, "Down", MouseButtons.Left, 5, 5)
            Mouse(oLED, "Move", MouseButtons.Left, 25, 15)
            Mouse(oLED, "Up", MouseButtons.Left, 25, 15)
            Assert.Equal(New Point(oStart.X + 20, oStart.Y + 10), oLED.Location)

            Mouse(oLED, "Down", MouseButtons.Right, 5, 5)
            Mouse(oLED, "Move", MouseButtons.Right, 30, 30)
            Mouse(oLED, "Up", MouseButtons.Right, 30, 30)
            Assert.Equal(New Point(oStart.X + 20, oStart.Y + 10), oLED.Location)
        End Using
    End Sub

End Class
