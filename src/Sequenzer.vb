Public Class Sequenzer
    Private _Kanäle As New List(Of IKanal)
    Private _Repository As Repository

    ''' <summary>
    ''' Erstellt einen Sequenzer ohne Kanäle und legt ein Repository an.
    ''' </summary>
    Public Sub New()
        _Repository = New Repository()
    End Sub

    Public Sub Load(ByVal sFile As String)
        _Repository.Load(sFile)
        ' Replaces the list object. A list fetched earlier from Kanäle no longer reflects the
        ' loaded channels.
        _Kanäle = _Repository.GetKanäle
    End Sub

    ''' <summary>
    ''' Erstellt eine bestimmte Anzahl Kanäle.
    ''' </summary>
    ''' <param name="AnzKanäle">Anzahl der Kanäle, die angelegt werden sollen.</param>
    Public Sub New(ByVal AnzKanäle As Integer)
        _Repository = New Repository()

        ' Channels are numbered from 1, so a count of 3 gives 1, 2 and 3. Zero or a negative count
        ' gives none.
        For i As Integer = 0 To AnzKanäle - 1
            Dim oKanal As IKanal = New Kanal(i + 1)
            _Kanäle.Add(oKanal)
        Next
    End Sub

    ''' <summary>
    ''' Liefert die Kanäle.
    ''' </summary>
    Public ReadOnly Property Kanäle() As List(Of IKanal)
        Get
            Return _Kanäle
        End Get
    End Property

    Public Sub DeselectAllLEDs()
        ' Each element is cast to Kanal, so every entry must be a Kanal instance.
        For Each oKanal As Kanal In Kanäle
            For Each oLed As ILED In oKanal.LEDs
                oLed.Selected = False
            Next
        Next

    End Sub

    ''' <summary>
    ''' Liefert das Repository des Sequenzers.
    ''' </summary>
    Public ReadOnly Property Repository() As Repository
        Get
            Return _Repository
        End Get
    End Property

End Class
