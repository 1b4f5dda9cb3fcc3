''' <summary>
''' Shows a vertical column of three round lamps driven by one LED object, on a control whose
''' background stays see-through. The WS_EX_TRANSPARENT style and an empty OnPaintBackground mean
''' only the lamps themselves are painted. When the LED fires its on, off or selection events,
''' ZeichneLED rebuilds the whole column in an off-screen bitmap and copies it to the screen. The
''' LED is handed a reference back to this control during construction.
''' </summary>
Public Class ctlStripe3V
    Inherits UserControl
    Implements ILEDControl
    Private _RC As ResizeControl
    Const WS_EX_TRANSPARENT As Integer = &H20
    Private WithEvents _LED As LED
    
#Region "Transparent Control"

    ''' <summary>
    ''' With WS_EX_TRANSPARENT set at handle creation, Windows paints whatever is under this control
    ''' first, so the spaces between lamps show it.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Deliberately does nothing, so the control never fills its own background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub
    ''' <summary>
    ''' The LED has to be in place before ZeichneLED is called at the end, because drawing reads its
    ''' state; Nothing as argument fails at the Control assignment.
    ''' </summary>
    Public Sub New(ByVal oLED As LED)
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _LED = oLED
        _LED.Control = Me


        ' set UserControl basic styles 
        Me.SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)

        ' force update things 
        Me.UpdateStyles()


        ' set UserControl transparent BackColor 
        Me.BackColor = System.Drawing.Color.Transparent
        Me.AllowDrop = True
        ZeichneLED()
    End Sub
    Public Sub New()
        ' The parameterless form creates its own LED from the Stripe3V enum name.
        Me.New(New LED(LEDSimulator.LED.enmLEDTyp.Stripe3V.ToString))
    End Sub
#End Region

    ''' <summary>
    ''' Colour choice is shared by all three lamps: Farbe if Leuchtet, otherwise Dunkelfarbe, with
    ''' Cyan taking precedence while Selected is true.
    ''' </summary>
    Private Sub ZeichneLED()
        Try
            Dim oBrush As System.Drawing.Brush
            ' A fresh bitmap is transparent, so the copy leaves non-lamp pixels alone; zero width
            ' or height makes this line throw and the redraw is dropped by the Catch.
            Dim oBild As New Bitmap(Me.Width, Me.Height)
            Dim oGraphic As Graphics
            oGraphic = Graphics.FromImage(oBild)

            Dim TempColor As Color
            If _LED.Leuchtet = True Then
                TempColor = _LED.Farbe
            Else
                TempColor = _LED.Dunkelfarbe
            End If
            If _LED.Selected = True Then
                TempColor = System.Drawing.Color.Cyan
            End If
            oBrush = New SolidBrush(TempColor)
            ' Lamps sit at y = 1, 17 and 33, each 8 pixels tall, so the pitch is 16 pixels. The
            ' column reaches y = 41 and x = 9, and a control smaller than 9 by 41 clips the lower
            ' lamps.
            oGraphic.FillEllipse(oBrush, 1, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 17, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 33, 8, 8)
            oGraphic.Dispose()
            oBrush.Dispose()
            ' The result is drawn on the control's window directly, the same way whether the
            ' redraw came from Paint or from an LED event.
            oGraphic = Me.CreateGraphics
            oGraphic.DrawImage(oBild, 0, 0)
            oGraphic.Dispose()
            oBild.Dispose()
            ' Lets the message queue run before returning, so other events may be handled while
            ' drawing.
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ctlStripe3V_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ZeichneLED()
    End Sub

    ''' <summary>
    ''' ParentForm is captured when this is called, so ResizeControl only gets a form if the control
    ''' is already on one.
    ''' </summary>
    Public Sub MakeMoveable() Implements ILEDControl.MakeMoveable
        _RC = New ResizeControl(Me, Me.ParentForm)
    End Sub


    ReadOnly Property LED() As ILED Implements ILEDControl.LED
        Get
            Return _LED
        End Get
    End Property

    ''' <summary>
    ''' Each LED state change repaints the complete column.
    ''' </summary>
    Private Sub _LED_OnLEDAn(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LED.OnLEDAn
        ZeichneLED()
    End Sub

    Private Sub _LED_OnLEDAus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LED.OnLEDAus
        ZeichneLED()
    End Sub

    Private Sub _LED_OnLedSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LED.OnLedSelectionChanged
        ZeichneLED()
    End Sub

    ''' <summary>
    ''' Reachable only through ILEDControl; Location, X and Y forward to Location, Left and Top.
    ''' </summary>
    Private Property Location1() As System.Drawing.Point Implements ILEDControl.Location
        Get
            Return Me.Location
        End Get
        Set(ByVal Value As System.Drawing.Point)
            Me.Location = Value
        End Set
    End Property

    Private Property X() As Integer Implements ILEDControl.X
        Get
            Return Me.Left
        End Get
        Set(ByVal Value As Integer)
            Me.Left = Value
        End Set
    End Property

    Private Property Y() As Integer Implements ILEDControl.Y
        Get
            Return Me.Top
        End Get
        Set(ByVal Value As Integer)
            Me.Top = Value
        End Set
    End Property


End Class
