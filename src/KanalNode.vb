''' <summary>
''' Tree node that keeps the channel it was built for, readable through Kanal.
''' </summary>
Public Class KanalNode
    Inherits TreeNode

    Private _Kanal As IKanal

    Public Sub New(ByVal oKanal As IKanal)
        _Kanal = oKanal
    End Sub

    Public ReadOnly Property Kanal() As IKanal
        Get
            Return _Kanal
        End Get
    End Property

End Class
