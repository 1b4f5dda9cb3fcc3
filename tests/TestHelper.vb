''' <summary>
''' Drives the real windows as a user would: shows them, waits while the message loop runs,
''' answers modal dialogs from a timer and raises mouse events on controls.
''' </summary>
Public Module TestHelper

    ''' <summary>
    ''' Makes and shows the main window as the program does; its Load makes the presenter.
    ''' </summary>
    Public Function ShowMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' The presenter the window made, for the calls a file dialog would make.
    ''' </summary>
    Public Function PresenterOf(ByVal frm As frmMain) As Presenter
        Return CType(GetType(frmMain).GetField("_presenter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), Presenter)
    End Function

    Public Function KanalOf(ByVal frm As frmMain, ByVal iIndex As Integer) As IKanal
        Return CType(frm.TreeView1.Nodes(iIndex), KanalNode).Kanal
    End Function

    Public Sub Wait(ByVal iMilliseconds As Integer)
        Dim dEnd As Date = Date.Now.AddMilliseconds(iMilliseconds)
        Do While Date.Now < dEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Once a form of type T is open, hands it to the action; for modal dialogs.
    ''' </summary>
    Public Sub WhenOpen(Of T As Form)(ByVal oAction As Action(Of T))
        Dim oTimer As New Timer With {.Interval = 50}
        AddHandler oTimer.Tick, Sub()
                                    Dim oOpen As T = Nothing
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is T Then oOpen = CType(CObj(f), T)
                                    Next
                                    If oOpen IsNot Nothing Then
                                        oTimer.Stop()
                                        oAction(oOpen)
                                    End If
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>
    ''' Raises OnMouseDown, OnMouseMove or OnMouseUp on the control, as the window system would.
    ''' </summary>
    Public Sub Mouse(ByVal oControl As Control, ByVal sEvent As String, ByVal oButton As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("OnMouse" & sEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, New Object() {New MouseEventArgs(oButton, 1, x, y, 0)})
    End Sub

End Module
