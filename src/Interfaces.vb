' Declares the contracts the presenter works against: a channel that switches a list of LEDs and
' holds a blink sequence, an LED with on and dark colours, the movable control that draws one LED,
' and the main view the presenter fills. ILED.Control and ILEDControl.LED link an LED and its
' control in both directions.
Imports System.Windows
Public Interface IKanal

    Sub An()
    Sub Aus()
    Sub Toggle()
    ReadOnly Property Aktiv As Boolean
    ReadOnly Property LEDs As List(Of ILED)
    Property Kanalnummer As Integer
    ''' <summary>
    ''' Character string that Presenter.ShowSequenz plays one character at a time; A and a switch
    ''' the channel, and the pause marks wait.
    ''' </summary>
    Property Blinksequenz As String

End Interface
Public Interface ILED


    Sub An()
    Sub Aus()

    Property Farbe As System.Drawing.Color
    Property Dunkelfarbe As System.Drawing.Color
    ReadOnly Property Leuchtet As Boolean
    ReadOnly Property LEDTyp As String
    Property Selected As Boolean
    Property Control As ILEDControl
    Property LEDId As String

End Interface
Public Interface ILEDControl
    Sub MakeMoveable()
    Property Location As System.Drawing.Point
    Property X As Integer
    Property Y As Integer
    ReadOnly Property LED As ILED
End Interface
Public Interface IMainView
    ReadOnly Property LEDContainer As IList
    Property BackgroundImage As Drawing.Image
    ReadOnly Property LEDContainerSize As Drawing.Size
    ReadOnly Property Kanalliste As IList
    ReadOnly Property LEDContextMenu As Windows.Forms.ContextMenuStrip
    ReadOnly Property KanalContextMenu As Windows.Forms.ContextMenuStrip
    Property SelectedKanalItem As KanalNode
    Property SelectedLEDItem As LEDNode
    Property PropertyViewer As Object
    Property Programmname As String
    Sub ShowCode(ByVal sCode As String)

End Interface
