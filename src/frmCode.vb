''' <summary>
''' Form whose OK button closes it with an OK result.
''' </summary>
Public Class frmCode

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Set before closing, so the form's result reads OK afterward.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
