''' <summary>
''' Property-grid editor for a channel's blink sequence, shown as a modal dialog.
''' </summary>
Public Class SequenzTypeEditor
    Inherits System.Drawing.Design.UITypeEditor

    Dim service As Windows.Forms.Design.IWindowsFormsEditorService

    ''' <summary>
    ''' The edited text is written straight onto the Kanal instance and returned. context.Instance
    ''' must be a Kanal, or CType throws. A cancelled dialog returns the value it was given and leaves
    ''' the sequence as it was.
    ''' </summary>
    Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        If Not context Is Nothing AndAlso Not context.Instance Is Nothing AndAlso Not provider Is Nothing Then
            service = CType(provider.GetService(GetType(Windows.Forms.Design.IWindowsFormsEditorService)), Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Dim okan As Kanal = CType(context.Instance, Kanal)
                Dim s As String = okan.Blinksequenz
                If frmBlinksequenz.Execute(s) Then
                    okan.Blinksequenz = s
                    value = s
                End If


            End If
        End If
        Return value
    End Function


    ''' <summary>
    ''' Modal only when there is an instance to edit; otherwise the base style applies.
    ''' </summary>
    Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        If Not context Is Nothing AndAlso Not context.Instance Is Nothing Then
            Return Drawing.Design.UITypeEditorEditStyle.Modal
        End If
        Return MyBase.GetEditStyle(context)
    End Function

End Class
