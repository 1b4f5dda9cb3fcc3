' Draws a horizontal row of six round lamps that mirror a single LED object, on a control that
' lets its surroundings show through. The window is created with WS_EX_TRANSPARENT, and background
' painting is suppressed, so only the lamp pixels cover what lies beneath. The LED's on, off and
' selection events and the control's own Paint event all funnel into ZeichneLED. That method
' renders the row into a transparent bitmap and copies it to the screen. Construction links the
' LED back to this control through its Control property.
Imports System.Runtime.InteropServices
<System.ComponentModel.Browsable(false)> _
Public Class ctlStripe6H
    Inherits UserControl
    Implements ILEDControl
    Private WithEvents _LED As LED
    Private _RC As ResizeControl
    Const WS_EX_TRANSPARENT As Integer = &H20

#Region "Transparent Control"

    ''' <summary>
    ''' WS_EX_TRANSPARENT is ORed into the creation styles, making Windows paint windows below this
    ''' one first so they show between the lamps.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Overridden with no body, so the control's background is never filled.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub
    ''' <summary>
    ''' _LED is assigned and linked before the final ZeichneLED call, since drawing depends on its
    ''' state; passing Nothing throws at the Control assignment.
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
        ' Creates a new LED named after the Stripe6H enum member when no LED is supplied.
        Me.New(New LED(LEDSimulator.LED.enmLEDTyp.Stripe6H.ToString))
    End Sub

#End Region

    ''' <summary>
    ''' One colour for all six lamps: Farbe when lit, Dunkelfarbe when not, and Cyan whenever the
    ''' LED is selected, whatever its lit state.
    ''' </summary>
    Private Sub ZeichneLED()
        Try
            Dim oBrush As System.Drawing.Brush
            ' The bitmap is transparent to begin with, so only lamp pixels reach the control. A
            ' zero width or height throws here, and the empty Catch leaves the control unpainted.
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
            ' Six 8-pixel lamps start at x = 1, 17, 33, 49, 65 and 81, i.e. every 16 pixels. The
            ' row ends at x = 89 and y = 9, so a control narrower than 89 loses the rightmost
            ' lamps.
            oGraphic.FillEllipse(oBrush, 1, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 17, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 33, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 49, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 65, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 81, 1, 8, 8)

            oGraphic.Dispose()
            oBrush.Dispose()
            ' The image goes straight onto the control's window rather than through a Paint
            ' event's Graphics.
            oGraphic = Me.CreateGraphics
            oGraphic.DrawImage(oBild, 0, 0)
            oGraphic.Dispose()
            oBild.Dispose()
            ' Runs queued window messages before returning, so further events can be processed
            ' during a redraw.
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ctlStripe6H_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ZeichneLED()
    End Sub

    ''' <summary>
    ''' Me.ParentForm is evaluated now, so ResizeControl receives Nothing if the control has not yet
    ''' been added to a form.
    ''' </summary>
    Public Sub MakeMoveable() Implements ILEDControl.MakeMoveable
        _RC = New ResizeControl(Me, Me.ParentForm)
    End Sub

    Public ReadOnly Property LED() As ILED Implements ILEDControl.LED
        Get
            Return _LED
        End Get
    End Property

    ''' <summary>
    ''' Every LED event leads to a full repaint of all six lamps.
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
    ''' Private, so these are visible only through ILEDControl, where Location, X and Y map onto
    ''' Location, Left and Top.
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
