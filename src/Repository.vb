''' <summary>
''' Stores a project of channels and their LEDs in a typed dataset with a Kanal table and an LEDs
''' table, and moves it to and from XML files. SaveAs rebuilds the dataset from live channel objects
''' and writes it out, while Load replaces it with a file's contents. GetKanäle turns the current
''' rows back into Kanal and LED objects, and GetLEDLocation looks up a stored position by LED id.
''' All methods share _DS, so they read whatever the last Load or SaveAs left there.
''' </summary>
Public Class Repository

    Private _DS As New dsProjekt
    Private _CurrentFile As String = ""

    Public Sub New()
    End Sub

    Public Sub Load(ByVal sFile As String)
        ' Replacing the dataset first keeps ReadXml from merging the file's rows into rows from an
        ' earlier load or save.
        _DS = New dsProjekt
        _DS.ReadXml(sFile)
    End Sub
    Public Sub SaveAs(ByVal oKanäle As List(Of IKanal), ByVal sFile As String)
        ' Starting from an empty dataset makes the file hold only the channels passed in, with no
        ' leftovers from a previous load.
        _DS = New dsProjekt
        Dim oKanal As IKanal
        Dim oLED As ILED
        For Each oKanal In oKanäle
            InsertKanal(oKanal)
            For Each oLED In oKanal.LEDs
                ' LED rows point to their channel only through the channel number, so two channels
                ' with the same number would share LEDs when read back.
                InsertLED(oKanal.Kanalnummer, oLED)
            Next
        Next
        _DS.WriteXml(sFile)
    End Sub
    Private Sub InsertKanal(ByVal oKanal As IKanal)
        Dim oRow As dsProjekt.KanalRow
        oRow = _DS.Kanal.NewKanalRow
        With oRow
            .Blinksequenz = oKanal.Blinksequenz
            .KanalNr = oKanal.Kanalnummer
        End With
        _DS.Kanal.AddKanalRow(oRow)
    End Sub
    Private Sub InsertLED(ByVal iKanalNr As Integer, ByVal oLED As ILED)
        Dim oRow As dsProjekt.LEDsRow
        oRow = _DS.LEDs.NewLEDsRow
        Dim oConv As System.Drawing.ColorConverter
        oConv = New System.Drawing.ColorConverter
        With oRow
            ' Colors are stored as converter strings and parsed back with ConvertFromString in
            ' GetKanäle.
            .Color = oConv.ConvertToString(oLED.Farbe)
            .DColor = oConv.ConvertToString(oLED.Dunkelfarbe)
            .Kanal = iKanalNr
            ' A fresh GUID is made on every save, so an LED's stored id changes each time the
            ' project is saved.
            .LEDID = System.Guid.NewGuid.ToString
            ' Maps the LED's type name to the enum value; a name matching none of the five leaves
            ' LEDTyp as NewLEDsRow created it.
            If oLED.LEDTyp = LED.enmLEDTyp.Einzel.ToString Then .LEDTyp = LED.enmLEDTyp.Einzel
            If oLED.LEDTyp = LED.enmLEDTyp.Stripe3H.ToString Then .LEDTyp = LED.enmLEDTyp.Stripe3H
            If oLED.LEDTyp = LED.enmLEDTyp.Stripe3V.ToString Then .LEDTyp = LED.enmLEDTyp.Stripe3V
            If oLED.LEDTyp = LED.enmLEDTyp.Stripe6H.ToString Then .LEDTyp = LED.enmLEDTyp.Stripe6H
            If oLED.LEDTyp = LED.enmLEDTyp.Stripe6V.ToString Then .LEDTyp = LED.enmLEDTyp.Stripe6V
            .Left = oLED.Control.Location.X
            .Top = oLED.Control.Location.Y
        End With
        _DS.LEDs.AddLEDsRow(oRow)
    End Sub

    Public Function GetKanäle() As List(Of IKanal)
        Dim oRet As New List(Of IKanal)
        Dim oKanalRow As dsProjekt.KanalRow
        Dim oKanal As Kanal
        Dim oLEDRow As dsProjekt.LEDsRow
        Dim oLED As ILED
        Dim sTyp As String
        Dim oConv As System.Drawing.ColorConverter
        oConv = New System.Drawing.ColorConverter
        For Each oKanalRow In _DS.Kanal.Rows
            oKanal = New Kanal(oKanalRow.KanalNr)
            With oKanal
                .Blinksequenz = oKanalRow.Blinksequenz
            End With
            ' Every LED row is checked once per channel, so reading takes channels × LED rows
            ' comparisons.
            For Each oLEDRow In _DS.LEDs
                If oLEDRow.Kanal = oKanal.Kanalnummer Then
                    ' An unrecognised stored type stays an empty string, and that is what the LED
                    ' constructor receives.
                    sTyp = ""
                    If oLEDRow.LEDTyp = LED.enmLEDTyp.Einzel Then sTyp = LED.enmLEDTyp.Einzel.ToString
                    If oLEDRow.LEDTyp = LED.enmLEDTyp.Stripe3H Then sTyp = LED.enmLEDTyp.Stripe3H.ToString
                    If oLEDRow.LEDTyp = LED.enmLEDTyp.Stripe3V Then sTyp = LED.enmLEDTyp.Stripe3V.ToString
                    If oLEDRow.LEDTyp = LED.enmLEDTyp.Stripe6H Then sTyp = LED.enmLEDTyp.Stripe6H.ToString
                    If oLEDRow.LEDTyp = LED.enmLEDTyp.Stripe6V Then sTyp = LED.enmLEDTyp.Stripe6V.ToString
                    oLED = New LED(sTyp)
                    With oLED
                        .Dunkelfarbe = oConv.ConvertFromString(oLEDRow.DColor)
                        .Farbe = oConv.ConvertFromString(oLEDRow.Color)
                        .LEDId = oLEDRow.LEDID
                    End With
                    oKanal.LEDs.Add(oLED)
                End If
            Next
            oRet.Add(oKanal)
        Next
        Return oRet
    End Function
    ''' <summary>
    ''' Positions are not restored by GetKanäle; callers fetch them here by id, and the first
    ''' matching row wins. It returns (0,0) when no row has that id.
    ''' </summary>
    Public Function GetLEDLocation(ByVal oLED As ILED) As System.Drawing.Point
        Dim oRet As New System.Drawing.Point(0, 0)
        For Each oLEDRow As dsProjekt.LEDsRow In _DS.LEDs.Rows
            If oLEDRow.LEDID = oLED.LEDId Then
                oRet = New Point(CInt(oLEDRow.Left), CInt(oLEDRow.Top))
                Exit For
            End If
        Next
        Return oRet
    End Function

End Class
