''' <summary>
''' Tree node holding an LED, cast from the given ILED to the concrete LED class.
''' </summary>
Public Class LEDNode
    Inherits TreeNode

    Private _LED As LED

    Public Sub New(ByVal oLED As ILED)
        _LED = CType(oLED, LED)
    End Sub

    Public ReadOnly Property LED() As LED
        Get
            Return _LED
        End Get
    End Property
End Class
