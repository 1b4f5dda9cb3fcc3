''' <summary>
''' Lets the user drag a control with the left mouse button; it follows the mouse inside its
''' parent, and that location is what the repository saves.
''' </summary>
Public Class ResizeControl
    Private WithEvents _Control As Control
    Private _MouseDownAt As Point
    Private _Dragging As Boolean

    Public Sub New(ByVal oControl As Control, ByVal oForm As Form)
        _Control = oControl
    End Sub

    Private Sub _Control_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _Control.MouseDown
        If e.Button = MouseButtons.Left Then
            _Dragging = True
            _MouseDownAt = e.Location
        End If
    End Sub

    ''' <summary>
    ''' The mouse position is relative to the control, so the point first grabbed stays under it.
    ''' </summary>
    Private Sub _Control_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _Control.MouseMove
        If _Dragging Then
            _Control.Location = New Point(_Control.Left + e.X - _MouseDownAt.X, _Control.Top + e.Y - _MouseDownAt.Y)
        End If
    End Sub

    Private Sub _Control_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _Control.MouseUp
        _Dragging = False
    End Sub

End Class
