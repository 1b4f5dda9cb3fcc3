''' <summary>
''' Shows a vertical column of six round lamps that all reflect one LED object, on a control that
''' stays transparent around them. Transparency comes from the WS_EX_TRANSPARENT creation style
''' combined with an OnPaintBackground that paints nothing. ZeichneLED does all the drawing, first
''' into a transparent bitmap and then onto the screen. It runs on construction, on Paint and on
''' each of the LED's on, off and selection events. The LED receives a reference to this control
''' through its Control property.
''' </summary>
Public Class ctlStripe6V
    Inherits UserControl
    Implements ILEDControl
    Private _RC As ResizeControl
    Const WS_EX_TRANSPARENT As Integer = &H20
    Private WithEvents _LED As LED

#Region "Transparent Control"

    ''' <summary>
    ''' Setting WS_EX_TRANSPARENT at handle creation makes underlying windows paint first, so they
    ''' remain visible between and around the lamps.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Empty, so nothing fills the background and only the lamps are ever drawn.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub
    ''' <summary>
    ''' The LED is stored before ZeichneLED runs because drawing reads its state; constructing with
    ''' Nothing fails on the Control assignment.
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
        ' Supplies a new LED named after the Stripe6V enum member when none is passed in.
        Me.New(New LED(LEDSimulator.LED.enmLEDTyp.Stripe6V.ToString))
    End Sub

#End Region
    ''' <summary>
    ''' All six lamps share the colour: Farbe if lit, Dunkelfarbe if dark, and Cyan while the LED is
    ''' selected, which overrides the other two.
    ''' </summary>
    Private Sub ZeichneLED()
        Try
            Dim oBrush As System.Drawing.Brush
            ' Starts transparent, so only lamp pixels are copied later; zero width or height
            ' throws here, and the Catch then skips the redraw entirely.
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
            ' Lamps start at y = 1, 17, 33, 49, 65 and 81, each 8 pixels tall and 16 apart. The
            ' column ends at y = 89 and x = 9, so a shorter control clips the bottom lamps.
            oGraphic.FillEllipse(oBrush, 1, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 17, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 33, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 49, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 65, 8, 8)
            oGraphic.FillEllipse(oBrush, 1, 81, 8, 8)

            oGraphic.Dispose()
            oBrush.Dispose()
            ' The finished bitmap is drawn on the control's own window surface, so redraws work
            ' the same from events and from Paint.
            oGraphic = Me.CreateGraphics
            oGraphic.DrawImage(oBild, 0, 0)
            oGraphic.Dispose()
            oBild.Dispose()
            ' Lets waiting window messages run before the method returns, so other events can be
            ' handled mid-redraw.
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ctlStripe6V_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ZeichneLED()
    End Sub

    ''' <summary>
    ''' ParentForm is read at the moment of the call, so ResizeControl gets Nothing unless the
    ''' control is already hosted on a form.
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
    ''' Each on, off or selection change repaints the whole column from the LED's current state.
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
    ''' Private members that serve only ILEDControl, forwarding Location, X and Y to Location, Left
    ''' and Top.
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
