' Models one LED: its on-state, lit and dark colours, type string, ID, selection flag and an
' ILEDControl reference. An and Aus change the on-state and raise OnLEDAn or OnLEDAus. Setting
' Selected raises OnLedSelectionChanged, so subscribers hear of each change. Kanal switches its
' LEDs through An and Aus.
Imports System.ComponentModel

Public Class LED
    Implements ILED

    Public Enum enmLEDTyp
        Einzel
        Stripe3H
        Stripe3V
        Stripe6H
        Stripe6V
    End Enum

#Region "Events"
    Public Event OnLEDAn(ByVal sender As Object, ByVal e As EventArgs)
    Public Event OnLEDAus(ByVal sender As Object, ByVal e As EventArgs)
    Public Event OnLedSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
#End Region


    ''' <summary>
    ''' The default dark colour is opaque grey, with red, green and blue each at 64.
    ''' </summary>
    Private _DunkelFarbe As Color = Color.FromArgb(255, 64, 64, 64)
    Private _Leuchtet As Boolean = False
    ''' <summary>
    ''' Left at Color's default (Color.Empty) until Farbe is set.
    ''' </summary>
    Private _Farbe As Color
    Private _LEDTyp As String = ""
    Private _Selected As Boolean
    Private _Control As ILEDControl
    Private _ID As String = ""

    ''' <summary>
    ''' The event is raised even when the LED is already lit, so handlers may see repeated calls.
    ''' </summary>
    Public Sub An() Implements ILED.An
        _Leuchtet = True
        RaiseEvent OnLEDAn(Me, New EventArgs())
    End Sub

    Public Sub Aus() Implements ILED.Aus
        _Leuchtet = False
        RaiseEvent OnLEDAus(Me, New EventArgs())
    End Sub

    Public Sub New(ByVal sLEDTyp As String)
        _LEDTyp = sLEDTyp
    End Sub

    <Browsable(False)> Public Property Control() As ILEDControl Implements ILED.Control
        Get
            Return _Control
        End Get
        Set(ByVal value As ILEDControl)
            _Control = value
        End Set
    End Property

    <Description("Legt die Farbe fest, wenn die LED aus ist.")> Public Property Dunkelfarbe() As Color Implements ILED.Dunkelfarbe
        Get
            Return _DunkelFarbe
        End Get
        Set(ByVal value As Color)
            _DunkelFarbe = value
        End Set
    End Property

    <Description("Legt die Farbe fest, wenn die LED an ist.")> Public Property Farbe() As Color Implements ILED.Farbe
        Get
            Return _Farbe
        End Get
        Set(ByVal value As Color)
            _Farbe = value
        End Set
    End Property

    <Browsable(False)> ReadOnly Property Leuchtet() As Boolean Implements ILED.Leuchtet
        Get
            Return _Leuchtet
        End Get
    End Property

    Public ReadOnly Property LEDTyp() As String Implements ILED.LEDTyp
        Get
            Return _LEDTyp
        End Get
    End Property

    <Browsable(False)> Public Property Selected() As Boolean Implements ILED.Selected
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            ' Raised on every assignment, even when the value is unchanged.
            ' Sequenzer.DeselectAllLEDs sets False on each LED, so the event fires once per LED,
            ' including LEDs that were not selected.
            _Selected = value
            RaiseEvent OnLedSelectionChanged(Me, New EventArgs())
        End Set
    End Property

    <Browsable(False)> Public Property LEDId() As String Implements ILED.LEDId
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
End Class
