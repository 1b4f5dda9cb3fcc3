' Models one channel: a number, an on/off flag, a blink-sequence string and the LEDs it drives.
' An, Aus and Toggle first set the flag, then call An or Aus on every LED in the list, so the LEDs
' follow the channel's state.
Imports System.ComponentModel

Public Class Kanal
    Implements IKanal
    Private _KanalNr As Integer
    Private _Aktiv As Boolean

    Public Sub New(ByVal iKanalnummer As Integer)
        _KanalNr = iKanalnummer
    End Sub

    Private _Blinksequenz As String = "."
    ''' <summary>
    ''' LEDs returns this list itself, so callers fill the channel by adding to it; an LED added
    ''' later keeps its own state until the next An, Aus or Toggle.
    ''' </summary>
    Private _LEDs As New List(Of ILED)

    <Browsable(False)> Public ReadOnly Property Aktiv() As Boolean Implements IKanal.Aktiv
        Get
            Return _Aktiv
        End Get
    End Property

    Public Sub An() Implements IKanal.An
        _Aktiv = True
        AktiviereAlleLEDs()
    End Sub

    Public Sub Aus() Implements IKanal.Aus
        _Aktiv = False
        DeaktiviereAlleLEDs()
    End Sub

    <Browsable(False)> Public ReadOnly Property LEDs() As System.Collections.Generic.List(Of ILED) Implements IKanal.LEDs
        Get
            Return _LEDs
        End Get
    End Property

    Private Sub AktiviereAlleLEDs()
        For Each l As ILED In _LEDs
            l.An()
        Next
    End Sub

    Private Sub DeaktiviereAlleLEDs()
        For Each l As ILED In _LEDs
            l.Aus()
        Next
    End Sub

    Public Sub Toggle() Implements IKanal.Toggle
        _Aktiv = Not _Aktiv
        If _Aktiv Then
            AktiviereAlleLEDs()
        Else
            DeaktiviereAlleLEDs()
        End If
    End Sub

    ''' <summary>
    ''' ReadOnly(True) only locks the value in a property grid; code can still change it through the
    ''' setter.
    ''' </summary>
    <[ReadOnly](True)> Public Property Kanalnummer() As Integer Implements IKanal.Kanalnummer
        Get
            Return _KanalNr
        End Get
        Set(ByVal value As Integer)
            _KanalNr = value
        End Set
    End Property

    <Description("Legt die Blinksequenz des Kanals fest."), Editor(GetType(SequenzTypeEditor), GetType(System.Drawing.Design.UITypeEditor))> Public Property Blinksequenz() As String Implements IKanal.Blinksequenz
        Get
            Return _Blinksequenz
        End Get
        Set(ByVal value As String)
            _Blinksequenz = value
        End Set
    End Property


End Class
