' Draws a horizontal row of three round lamps that all show the state of one LED object, on a
' control that lets the background show through. The transparent window style and the empty
' background painter leave everything outside the lamps untouched. Changes of the LED's lit or
' selected state arrive as events, and each one triggers a full redraw through ZeichneLED. That
' method paints into an off-screen bitmap first and then copies it onto the control. The
' constructor also sets the LED's Control to this instance.
Imports System.Runtime.InteropServices
<System.ComponentModel.Browsable(False)> _
Public Class ctlStripe3H
    Inherits UserControl
    Implements ILEDControl

    Private WithEvents _LED As LED
    Private _RC As ResizeControl
    Const WS_EX_TRANSPARENT As Integer = &H20

#Region "Transparent Control"

    ''' <summary>
    ''' WS_EX_TRANSPARENT is added to the styles used at handle creation, so windows underneath are
    ''' painted before this one and remain visible between the lamps.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' No background fill at all, which keeps the gaps between lamps see-through.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub
    ''' <summary>
    ''' The LED is stored and linked back before ZeichneLED runs, since drawing reads Leuchtet,
    ''' Farbe, Dunkelfarbe and Selected from it; a Nothing argument throws at the Control
    ''' assignment.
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
        ' Without an argument, a fresh LED is created from the Stripe3H enum name.
        Me.New(New LED(LEDSimulator.LED.enmLEDTyp.Stripe3H.ToString))
    End Sub

#End Region

    ''' <summary>
    ''' All three lamps share one colour: Farbe when lit and Dunkelfarbe when dark, replaced by Cyan
    ''' whenever the LED is selected.
    ''' </summary>
    Private Sub ZeichneLED()
        Try
            Dim oBrush As System.Drawing.Brush
            ' The bitmap starts transparent, so only the lamp pixels are copied; a zero width or
            ' height throws here and the Catch ends the redraw silently.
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
            ' Lamps are 8 pixels wide, starting at x = 1, 17 and 33, so they are 16 pixels apart
            ' with 8-pixel gaps. The last lamp ends at x = 41 and every lamp ends at y = 9, so a
            ' control smaller than 41 by 9 cuts the row off.
            oGraphic.FillEllipse(oBrush, 1, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 17, 1, 8, 8)
            oGraphic.FillEllipse(oBrush, 33, 1, 8, 8)
            oGraphic.Dispose()
            oBrush.Dispose()
            ' The image is copied directly onto the control's window surface instead of into a
            ' Paint event Graphics.
            oGraphic = Me.CreateGraphics
            oGraphic.DrawImage(oBild, 0, 0)
            oGraphic.Dispose()
            oBild.Dispose()
            ' Processes queued window messages before returning, so input and paint events can run
            ' during a redraw.
            Application.DoEvents()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ctlStripe3H_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ZeichneLED()
    End Sub

    ''' <summary>
    ''' ResizeControl is given Me.ParentForm as it is at the moment of the call, which is Nothing
    ''' until the control is placed on a form.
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
    ''' Switching on, switching off and selection changes all lead to the same full redraw.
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
    ''' These private members exist only to satisfy ILEDControl, mapping Location, X and Y onto the
    ''' control's Location, Left and Top.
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
