''' <summary>
''' A modal dialog for editing a blink sequence string. Execute creates the form, preloads the text,
''' shows it modally and copies the edited text back through the ByRef argument only when the user
''' confirms. Each sequence button inserts its Tag text at the caret through AddSequenzChar.
''' </summary>
Public Class frmBlinksequenz


    Public Shared Function Execute(ByRef sBlinksequenz As String) As Boolean
        Dim bRet As Boolean
        Dim oForm As New frmBlinksequenz
        oForm.Blinksequenz = sBlinksequenz
        ' Cancel or closing the window leaves the caller's string unchanged and returns False.
        bRet = oForm.ShowDialog = Windows.Forms.DialogResult.OK
        If bRet Then
            sBlinksequenz = oForm.Blinksequenz
        End If
        ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it has to
        ' be disposed here.
        oForm.Dispose()
        oForm = Nothing
        Return bRet
    End Function


    Public Property Blinksequenz() As String
        Get
            Return Me.txtBlinksequenz.Text
        End Get
        Set(ByVal value As String)
            Me.txtBlinksequenz.Text = value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Inserts the text at the caret and does not replace selected text. Example: for text "AB"
    ''' with the caret at 1 and value "X", the result is "AXB" with the caret at 2.
    ''' </summary>
    Private Sub AddSequenzChar(ByVal value As String)
        Dim iInsertAt As Integer
        ' The caret is saved first because assigning Text resets SelectionStart to 0.
        iInsertAt = txtBlinksequenz.SelectionStart
        txtBlinksequenz.Text = txtBlinksequenz.Text.Insert(iInsertAt, value)
        ' The caret always moves by one position, whatever the length of the value.
        txtBlinksequenz.SelectionStart = iInsertAt + 1
        ' Focus goes back to the box so the caret stays visible for the next click or keystroke.
        txtBlinksequenz.Focus()
    End Sub
    Private Sub btn10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn10.Click
        ' The inserted text comes from the button's Tag set in the designer, not from this
        ' handler, and the other handlers work the same way.
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn20.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn50.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn100.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn200.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn300.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn500_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn500.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btn1000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1000.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    Private Sub btnAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAn.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub

    ''' <summary>
    ''' Like the numeric buttons, this handler gets its inserted text from the button's Tag.
    ''' </summary>
    Private Sub btnAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAus.Click
        AddSequenzChar(CStr(CType(sender, Button).Tag))
    End Sub
End Class
