''' <summary>
''' Branches the jobs rest on: loading, export and switching a channel.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub UnknownTypeCodeLoadsWithAnEmptyTypeAndNoControl()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "Unbekannt.ledp")
        Using frm As frmMain = ShowMain()
            PresenterOf(frm).SaveProject(sFile)
            ' Rewrites each saved type code 3 in the project file to 9, a code the loader does not
            ' map to a type.
            IO.File.WriteAllText(sFile, IO.File.ReadAllText(sFile).Replace("<LEDTyp>3</LEDTyp>", "<LEDTyp>9</LEDTyp>"))
            PresenterOf(frm).LoadProject(sFile)
            PresenterOf(frm).DisplayLEDControls()
            Assert.All(KanalOf(frm, 0).LEDs, Sub(l) Assert.Equal("", l.LEDTyp))
            ' LEDs with the unknown code get an empty type and no control, so only two controls
            ' are made.
            Assert.Equal(2, frm.Panel1.Controls.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LocationOfAnLEDWithoutRowIsTheOrigin()
        ' An LED that was never placed reports the origin as its position.
        Assert.Equal(New Point(0, 0), New Repository().GetLEDLocation(New LED("Einzel")))
    End Sub

    <Fact>
    Public Sub CodeExportNeedsTenChannels()
        ' Nine channels are too few for the export, which throws instead of writing code.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() MisthakenGenerator.GetCode("Neu", New Sequenzer(9).Kanäle))
    End Sub

    <Fact>
    Public Sub ToggleFlipsTheChannelAndSwitchesEveryLEDToMatch()
        Dim oKanal As New Kanal(1)
        oKanal.LEDs.Add(New LED("Einzel"))
        oKanal.LEDs.Add(New LED("Stripe3H"))
        ' One LED is already on before the first toggle, so the test shows that Toggle sets each
        ' LED to the channel's new state rather than flipping each LED.
        oKanal.LEDs(1).An()
        oKanal.Toggle()
        Assert.True(oKanal.Aktiv)
        Assert.All(oKanal.LEDs, Sub(l) Assert.True(l.Leuchtet))
        oKanal.Toggle()
        Assert.False(oKanal.Aktiv)
        Assert.All(oKanal.LEDs, Sub(l) Assert.False(l.Leuchtet))
    End Sub

End Class
