''' <summary>
''' The jobs of the main window, each through a real frmMain and the presenter its Load makes.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartShowsTheTestProgramUnderTenChannels()
        Using frm As frmMain = ShowMain()
            Assert.StartsWith("MK LED Simulator - Version ", frm.Text)
            Assert.Equal(10, frm.TreeView1.Nodes.Count)
            For i As Integer = 0 To 9
                Assert.Equal("Kanal " & (i + 1), frm.TreeView1.Nodes(i).Text)
            Next
            ' The test program puts three LEDs in each of the first four channels and none in the
            ' rest. That makes 4 × 3 = 12 LED controls on the panel.
            Assert.Equal(New Integer() {3, 3, 3, 3, 0, 0, 0, 0, 0, 0}, (From n As TreeNode In frm.TreeView1.Nodes Select n.Nodes.Count).ToArray())
            Assert.Equal(12, frm.Panel1.Controls.Count)
            Assert.Equal("AVaV", KanalOf(frm, 0).Blinksequenz)
        End Using
    End Sub

    <Fact>
    Public Sub NewProjectEmptiesTheWindow()
        Using frm As frmMain = ShowMain()
            ' Selecting first gives the grid an object, so the later Null check shows that New
            ' clears it.
            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(0)
            frm.tbNew.PerformClick()
            Assert.Equal(10, frm.TreeView1.Nodes.Count)
            ' New rebuilds all ten channel nodes rather than removing them, each with no LEDs.
            Assert.All(frm.TreeView1.Nodes.Cast(Of TreeNode), Sub(n) Assert.Equal(0, n.Nodes.Count))
            Assert.Equal("Kanal 10", frm.TreeView1.Nodes(9).Text)
            Assert.Equal("Neu", frm.Programmname)
            Assert.Empty(frm.Panel1.Controls)
            Assert.Null(frm.PropertyGrid1.SelectedObject)
        End Using
    End Sub

    <Fact>
    Public Sub AddLEDPutsARedCentredLEDOfEachTypeIntoTheSelectedChannel()
        Using frm As frmMain = ShowMain()
            frm.tbNew.PerformClick()
            ' With no node selected, the add command does nothing.
            frm.mnuAddLED_5mm.PerformClick()
            Assert.Empty(frm.Panel1.Controls)

            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(1)
            ' Each entry of the add menu is clicked once, so the types below appear in menu order.
            For Each oItem As ToolStripMenuItem In frm.LEDHinzufügenToolStripMenuItem.DropDownItems
                oItem.PerformClick()
            Next
            Dim oKanal As IKanal = KanalOf(frm, 1)
            Assert.Equal(New String() {"Einzel", "Stripe6H", "Stripe6V", "Stripe3H", "Stripe3V"}, (From l In oKanal.LEDs Select l.LEDTyp).ToArray())
            Assert.Equal(New String() {"LED (Einzel)", "LED (Stripe6H)", "LED (Stripe6V)", "LED (Stripe3H)", "LED (Stripe3V)"}, (From n As TreeNode In frm.TreeView1.Nodes(1).Nodes Select n.Text).ToArray())
            Assert.All(oKanal.LEDs, Sub(l) Assert.Equal(Color.Red, l.Farbe))
            ' The expected spot is half the panel's size, rounded by CInt. A width of 301 gives
            ' 150.5, which CInt rounds to even, giving 150.
            Dim oCentre As New Point(CInt(frm.Panel1.Width / 2), CInt(frm.Panel1.Height / 2))
            Assert.Equal(5, frm.Panel1.Controls.Count)
            ' Every new control's top-left corner, not its middle, sits on that point.
            Assert.All(frm.Panel1.Controls.Cast(Of Control), Sub(c) Assert.Equal(oCentre, c.Location))
        End Using
    End Sub

    <Fact>
    Public Sub RemoveLEDTakesItOutOfChannelTreeAndPanel()
        Using frm As frmMain = ShowMain()
            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(1)
            ' With a channel node selected, remove leaves everything as it was, so all 12 controls
            ' stay.
            frm.EntfernenToolStripMenuItem.PerformClick()
            Assert.Equal(12, frm.Panel1.Controls.Count)

            Dim oNode As LEDNode = CType(frm.TreeView1.Nodes(1).Nodes(0), LEDNode)
            frm.TreeView1.SelectedNode = oNode
            frm.EntfernenToolStripMenuItem.PerformClick()
            Assert.DoesNotContain(oNode.LED, KanalOf(frm, 1).LEDs)
            ' Channel 2 had three LEDs, so one remains fewer in the tree. The panel drops from 12
            ' to 11.
            Assert.Equal(2, frm.TreeView1.Nodes(1).Nodes.Count)
            Assert.Equal(11, frm.Panel1.Controls.Count)
            Assert.DoesNotContain(frm.Panel1.Controls.Cast(Of ILEDControl), Function(c) c.LED Is oNode.LED)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingShowsTheItemAndMarksOnlyTheSelectedLED()
        Using frm As frmMain = ShowMain()
            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(0)
            Assert.Same(KanalOf(frm, 0), frm.PropertyGrid1.SelectedObject)

            Dim oLED As LED = CType(frm.TreeView1.Nodes(0).Nodes(0), LEDNode).LED
            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(0).Nodes(0)
            Assert.Same(oLED, frm.PropertyGrid1.SelectedObject)
            ' Selecting an LED node marks that LED. Selecting any other node later clears the
            ' mark.
            Assert.True(oLED.Selected)

            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(2)
            Assert.False(oLED.Selected)
            Assert.Same(KanalOf(frm, 2), frm.PropertyGrid1.SelectedObject)
        End Using
    End Sub

    <Fact>
    Public Sub PlaybackFollowsEachChannelsSequenceUntilStopped()
        Using frm As frmMain = ShowMain()
            Dim oSequence As IKanal = KanalOf(frm, 0)
            Dim oOther As IKanal = KanalOf(frm, 1)
            Dim oEmpty As IKanal = KanalOf(frm, 2)
            ' Channel 2 gets a different sequence and channel 3 an empty one. Both are switched on
            ' first, so their state at start-up can be told apart.
            oOther.Blinksequenz = "xI"
            oEmpty.Blinksequenz = ""
            oOther.An()
            oEmpty.An()
            Try
                frm.tbStart.PerformClick()
                Wait(250)
                ' After 250 ms, channel 1's sequence has lit its LEDs and channel 2's has put them
                ' out. Channel 3, with no sequence, stays as it was switched.
                Assert.All(oSequence.LEDs, Sub(l) Assert.True(l.Leuchtet))
                Assert.All(oOther.LEDs, Sub(l) Assert.False(l.Leuchtet))
                Assert.All(oEmpty.LEDs, Sub(l) Assert.True(l.Leuchtet))
                Wait(500)
                Assert.All(oSequence.LEDs, Sub(l) Assert.False(l.Leuchtet))
                ' After Stop, channel 1's LEDs keep the state they had and no longer change.
                frm.tbStop.PerformClick()
                Wait(500)
                Assert.All(oSequence.LEDs, Sub(l) Assert.False(l.Leuchtet))
            Finally
                ' Stops playback even when an assert fails, so its timer does not keep running
                ' once the window closes.
                frm.tbStop.PerformClick()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Channels, sequences, and each LED's type, colours and position, as one line per LED.
    ''' </summary>
    Private Function Describe(ByVal frm As frmMain) As List(Of String)
        ' One line per channel, followed by one per LED in list order, so comparing two lists also
        ' checks order.
        Dim oRet As New List(Of String)
        For i As Integer = 0 To frm.TreeView1.Nodes.Count - 1
            Dim oKanal As IKanal = KanalOf(frm, i)
            oRet.Add(oKanal.Kanalnummer & " " & oKanal.Blinksequenz)
            For Each l As ILED In oKanal.LEDs
                ' Colours are compared by ARGB value, because a named Color and the same colour
                ' read back from a file are not equal as Color values.
                oRet.Add(String.Join(" ", l.LEDTyp, l.Farbe.ToArgb, l.Dunkelfarbe.ToArgb, l.Control.Location))
            Next
        Next
        Return oRet
    End Function

    <Fact>
    Public Sub SaveAndOpenRestoreTheProject()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "Gespeichert.ledp")
        Using frm As frmMain = ShowMain()
            ' Both values move away from the test program's defaults, so the reload can be seen to
            ' restore them.
            KanalOf(frm, 0).LEDs(0).Dunkelfarbe = Color.Yellow
            KanalOf(frm, 5).Blinksequenz = "AI"
            Dim oSaved As List(Of String) = Describe(frm)
            ' Calls the presenter as the save dialog would, with a path picked by the test.
            PresenterOf(frm).SaveProject(sFile)
            frm.tbNew.PerformClick()

            ' Loading only fills the model. The tree and the panel must be rebuilt by the next two
            ' calls before Describe can read them.
            PresenterOf(frm).LoadProject(sFile)
            PresenterOf(frm).DisplayTreeView()
            PresenterOf(frm).DisplayLEDControls()
            Assert.Equal(oSaved, Describe(frm))
            ' The program name is the file name without its extension.
            Assert.Equal("Gespeichert", frm.Programmname)
            Assert.Equal(12, frm.Panel1.Controls.Count)

            frm.tbNew.PerformClick()
            Dim sOhneEndung As String = IO.Path.Combine(IO.Path.GetTempPath(), "OhneEndung")
            ' An empty project saved under a name without an extension still loads, and takes that
            ' bare name.
            PresenterOf(frm).SaveProject(sOhneEndung)
            PresenterOf(frm).LoadProject(sOhneEndung)
            Assert.Equal("OhneEndung", frm.Programmname)

            ' A second load on the same sequencer holds only the second file's project.
            Dim oSequenzer As New Sequenzer
            oSequenzer.Load(sFile)
            oSequenzer.Load(sOhneEndung)
            Assert.Equal(10, oSequenzer.Kanäle.Count)
            Assert.All(oSequenzer.Kanäle, Sub(k) Assert.Empty(k.LEDs))
        End Using
    End Sub

    <Fact>
    Public Sub ExportShowsTheTenSequencesAsCCode()
        Dim sCode As String = Nothing
        Using frm As frmMain = ShowMain()
            ' Registered before the click because the code window is modal. The text is captured,
            ' then OK closes the window.
            WhenOpen(Of frmCode)(Sub(f)
                                     sCode = f.txtCode.Text
                                     f.OK_Button.PerformClick()
                                 End Sub)
            frm.tbExport.PerformClick()
        End Using
        Dim sExpected As String = "char *led_Testprogramm[] = {" & vbCrLf
        Dim sSequences() As String = {"AVaV", "ASaS", "ANaN", "AMaM", ".", ".", ".", ".", ".", "."}
        For i As Integer = 0 To 9
            ' One quoted sequence per channel, with a comma after all but the last. Each line ends
            ' with two tabs and a "// LED #" number.
            sExpected &= """" & sSequences(i) & """" & If(i < 9, ",", "") & vbTab & vbTab & "// LED #" & (i + 1) & vbCrLf
        Next
        ' The closing brace has no line break after it.
        Assert.Equal(sExpected & "};", sCode)
    End Sub

    <Fact>
    Public Sub BackgroundPngBesideTheProgramReplacesThePanelBackground()
        ' The background file is looked for in the program's startup folder, and the window reads
        ' it while loading.
        Dim sFile As String = IO.Path.Combine(Application.StartupPath, "BG.png")
        ' A 3 × 2 image has a size that no default background would match.
        Using oBild As New Bitmap(3, 2)
            oBild.Save(sFile, Imaging.ImageFormat.Png)
        End Using
        Try
            Using frm As frmMain = ShowMain()
                Assert.Equal(New Size(3, 2), frm.Panel1.BackgroundImage.Size)
            End Using
        Finally
            ' Deleting the file keeps later tests on the default background.
            IO.File.Delete(sFile)
        End Try
    End Sub

End Class
