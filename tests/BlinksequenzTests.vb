''' <summary>
''' The blink sequence dialog and the property grid editor that opens it.
''' </summary>
Public Class BlinksequenzTests

    ''' <summary>
    ''' Each button click inserts its code at the caret and moves the caret past it. So ":" goes
    ''' between "A" and ".a", the caret moves from 1 to 2, and the nine later codes follow in click
    ''' order before ".a".
    ''' </summary>
    <Fact>
    Public Sub ButtonsInsertTheirCodeAtTheCaret()
        Using frm As New frmBlinksequenz
            frm.Show()
            frm.Blinksequenz = "A.a"
            frm.txtBlinksequenz.SelectionStart = 1
            frm.btn20.PerformClick()
            Assert.Equal("A:.a", frm.Blinksequenz)
            Assert.Equal(2, frm.txtBlinksequenz.SelectionStart)
            For Each oButton As Button In New Button() {frm.btn10, frm.btn50, frm.btn100, frm.btn200, frm.btn300, frm.btn500, frm.btn1000, frm.btnAn, frm.btnAus}
                oButton.PerformClick()
            Next
            Assert.Equal("A:.;INMVSAa.a", frm.Blinksequenz)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the editor on channel 1's Blinksequenz as the property grid does when the user
    ''' clicks its button: the grid item is the context, the grid's view the editor service.
    ''' </summary>
    Private Function EditInGrid(ByVal frm As frmMain, ByVal oAnswer As Action(Of frmBlinksequenz)) As Object
        ' Selecting channel 1's node puts its Kanal into the grid, so the grid holds the items
        ' searched below.
        frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(0)
        Dim oItem As GridItem = frm.PropertyGrid1.SelectedGridItem
        ' The grid item starts at whatever is selected, so this climbs to the root before
        ' searching.
        Do While oItem.Parent IsNot Nothing
            oItem = oItem.Parent
        Loop
        ' The property sits one level down, under a category item. First throws if no child is
        ' labelled Blinksequenz.
        oItem = (From c As GridItem In oItem.GridItems, p As GridItem In c.GridItems Where p.Label = "Blinksequenz" Select p).First()
        Dim oServices As New ComponentModel.Design.ServiceContainer
        ' The editor service is the grid control that implements IWindowsFormsEditorService, found
        ' by searching the grid's child controls.
        oServices.AddService(GetType(Design.IWindowsFormsEditorService), EditorService(frm.PropertyGrid1))
        ' The dialog is modal, so EditValue blocks until the dialog closes. The answer must
        ' therefore be scheduled on a timer before the call.
        WhenOpen(oAnswer)
        ' Going through CObj defers the cast to run time, where the grid's own item object serves
        ' as the descriptor context.
        Return New SequenzTypeEditor().EditValue(CType(CObj(oItem), ComponentModel.ITypeDescriptorContext), oServices, oItem.Value)
    End Function

    ''' <summary>
    ''' Searches depth first, the control itself before its children. It returns Nothing when no
    ''' control in the tree implements the service.
    ''' </summary>
    Private Function EditorService(ByVal oControl As Control) As Design.IWindowsFormsEditorService
        If TypeOf oControl Is Design.IWindowsFormsEditorService Then Return CType(oControl, Design.IWindowsFormsEditorService)
        Return (From c As Control In oControl.Controls Select EditorService(c)).FirstOrDefault(Function(s) s IsNot Nothing)
    End Function

    <Fact>
    Public Sub EditValueReturnsTheConfirmedTextAndKeepsTheOldOneOnCancel()
        Using frm As frmMain = ShowMain()
            Dim oKanal As IKanal = KanalOf(frm, 0)
            ' On OK, EditValue returns the dialog's text and the grid writes it into the channel.
            Assert.Equal("AIaI", EditInGrid(frm, Sub(f)
                                                     f.Blinksequenz = "AIaI"
                                                     f.btnOK.PerformClick()
                                                 End Sub))
            Assert.Equal("AIaI", oKanal.Blinksequenz)

            ' On Cancel, EditValue hands back the value it was given, so the channel keeps the
            ' earlier text.
            Assert.Equal("AIaI", EditInGrid(frm, Sub(f)
                                                     f.Blinksequenz = "ASaS"
                                                     f.btnCancel.PerformClick()
                                                 End Sub))
            Assert.Equal("AIaI", oKanal.Blinksequenz)
        End Using
    End Sub

End Class
