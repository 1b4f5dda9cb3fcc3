''' <summary>
''' Draws one round lamp for an LED object on a see-through control, and redraws it whenever that
''' LED switches on, switches off or changes selection. The window gets the WS_EX_TRANSPARENT
''' extended style and skips background painting, so whatever lies beneath stays visible around the
''' lamp. Every redraw goes through ZeichneLED, which renders into an off-screen bitmap and then
''' copies it onto the control's surface. The constructor gives the LED a reference back to this
''' control. Callers working through ILEDControl reach the position and dragging support from here.
''' </summary>
Public Class ctlLED
    Inherits UserControl
    Implements ILEDControl
    Private _RC As ResizeControl
    Const WS_EX_TRANSPARENT As Integer = &H20

#Region "Transparent Control"

    ''' <summary>
    ''' Adding WS_EX_TRANSPARENT when the window handle is created makes Windows paint sibling
    ''' windows beneath this one first, so the pixels the lamp leaves untouched show them.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Empty, so no background colour is ever filled in; together with the transparent style, the
    ''' area outside the ellipse keeps what is behind it.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub
    ''' <summary>
    ''' _LED must be set before the first ZeichneLED call because drawing reads its state; passing
    ''' Nothing throws on the Control assignment before anything is drawn.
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
        ' The default constructor builds its own LED from the name of the single-lamp enum member.
        Me.New(New LED(LEDSimulator.LED.enmLEDTyp.Einzel.ToString))
    End Sub

    Private WithEvents _LED As LED
    Public ReadOnly Property LED() As ILED Implements ILEDControl.LED
        Get
            Return _LED
        End Get
    End Property
#End Region

    Private offset As New Point

    ''' <summary>
    ''' The colour follows the LED state: Farbe when lit and Dunkelfarbe when dark, but Cyan
    ''' whenever Selected, which overrides both. For example, a lit but selected LED is drawn cyan.
    ''' </summary>
    Private Sub ZeichneLED()
        Try
            Dim oBrush As System.Drawing.Brush
            ' A new bitmap starts fully transparent, so only the ellipse pixels reach the screen
            ' later. A width or height of zero makes this constructor throw, and the Catch below
            ' absorbs it, so nothing is drawn.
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

            ' Das ist zwar ein Kreis, aber so sieht es "echter" aus
            oGraphic.FillEllipse(oBrush, 1, 1, 8, 8)


            oGraphic.Dispose()
            oBrush.Dispose()
            ' The finished image goes straight onto the control's screen surface, not through the
            ' Paint event's Graphics, so Paint-driven and event-driven redraws take the same path.
            oGraphic = Me.CreateGraphics
            oGraphic.DrawImage(oBild, 0, 0)
            oGraphic.Dispose()
            oBild.Dispose()
            ' Lets pending window messages run before returning, so other paint and input events
            ' can be handled in the middle of a redraw.
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ctlLED_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ZeichneLED()
    End Sub

    ''' <summary>
    ''' Me.ParentForm is read at call time, so ResizeControl receives Nothing unless the control
    ''' already sits on a form.
    ''' </summary>
    Public Sub MakeMoveable() Implements ILEDControl.MakeMoveable
        _RC = New ResizeControl(Me, Me.ParentForm)
    End Sub

    Private ReadOnly Property LED1() As LED
        Get
            Return _LED
        End Get
    End Property

    ''' <summary>
    ''' Both on and off redraw the whole lamp, reading the state fresh from _LED each time.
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
    ''' Private, so Location, X and Y are reachable only through ILEDControl; they forward to the
    ''' control's own Location, Left and Top.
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
