''' <summary>
''' Empty class that declares no members or behaviour of its own.
''' </summary>
Public Class ChannelTest

End Class
