''' <summary>
''' Mediates between the main view and the Sequenzer model: it builds the channel tree, creates one
''' on-screen control per LED at the location the repository stores, and adds or removes LEDs for
''' the selected tree node. Playback starts one thread per channel, and each thread loops over that
''' channel's blink sequence until StopSequenzer sets the shared cancel flag, which is read only
''' after a full pass. NewProjekt replaces the Sequenzer, so LoadProject calls it first and every
''' later call works on the new instance. The test program fills channels 0 to 3 with stripes at
''' fixed positions.
''' </summary>
Public Class Presenter
    ''' <summary>
    ''' View supplied at construction; every display method reads and writes through it.
    ''' </summary>
    Private _view As IMainView
    ''' <summary>
    ''' Current model, created with argument 10 here and again in NewProjekt; LoadProject fills the
    ''' fresh instance from a file.
    ''' </summary>
    Private _Sequenzer As Sequenzer
    Private _Repository As Repository
    ''' <summary>
    ''' Shared between the UI and playback threads: StartSequenzer clears it, StopSequenzer sets it,
    ''' and each ShowSequenz loop reads it once per pass through the sequence.
    ''' </summary>
    Private _CancelThreads As Boolean = False
    ''' <summary>
    ''' LED node last shown in the property viewer; DeselectAll clears that LED's Selected flag and
    ''' forgets the node.
    ''' </summary>
    Private _SelectedLEDNode As LEDNode
    Private _test As String
    ''' <summary>
    ''' One ToolTip component for every LED control; SetToolTip replaces any earlier text for the
    ''' same control.
    ''' </summary>
    Private _ToolTip As ToolTip

    ''' <summary>
    ''' Creates the repository, a Sequenzer built with 10 and the tooltip component; nothing is
    ''' drawn until the Display methods run.
    ''' </summary>
    Sub New(ByVal oView As IMainView)

        _view = oView
        _Repository = New Repository
        _Sequenzer = New Sequenzer(10)

        _ToolTip = New ToolTip
    End Sub
    ''' <summary>
    ''' Resets the view and model so the loaded channels go into an empty Sequenzer, then shows the
    ''' file name without folder or extension, e.g. Ampel.seq becomes Ampel.
    ''' </summary>
    Public Sub LoadProject(ByVal sFile As String)
        ' NewProjekt swaps in a new Sequenzer, so Load has to come after it.
        NewProjekt()
        _Sequenzer.Load(sFile)
        _view.Programmname = IO.Path.GetFileNameWithoutExtension(sFile)
    End Sub
    ''' <summary>
    ''' Hands the current channel list to the Sequenzer's repository for writing to sFile.
    ''' </summary>
    Public Sub SaveProject(ByVal sFile As String)
        _Sequenzer.Repository.SaveAs(_Sequenzer.Kanäle, sFile)
    End Sub
    ''' <summary>
    ''' Only requests a stop: each playback thread finishes its current pass through the sequence
    ''' before it reads the flag, so a long sequence keeps blinking for up to one more pass.
    ''' </summary>
    Public Sub StopSequenzer()
        _CancelThreads = True
    End Sub
    ''' <summary>
    ''' Loads BG.png from the application folder as the view background when the file exists; a
    ''' missing file leaves the background unchanged, and a load failure is shown in a message box
    ''' rather than thrown.
    ''' </summary>
    Public Sub DisplayBackground()
        Try
            If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "BG.png")) Then
                _view.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "BG.png"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Public Sub DeselectAll()
        If _SelectedLEDNode IsNot Nothing Then
            _SelectedLEDNode.LED.Selected = False
        End If

        _SelectedLEDNode = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds the channel tree: one KanalNode per channel in list order, each with the channel
    ''' context menu and its LED child nodes.
    ''' </summary>
    Public Sub DisplayTreeView()

        Dim oKanal As Kanal
        Dim oKanalNode As KanalNode


        ' Clearing first keeps repeated calls from duplicating nodes.
        _view.Kanalliste.Clear()

        For i As Integer = 0 To _Sequenzer.Kanäle.Count - 1

            oKanal = _Sequenzer.Kanäle(i)
            oKanalNode = TreeHelper.GetKanalKnoten(oKanal)
            oKanalNode.ContextMenuStrip = _view.KanalContextMenu
            _view.Kanalliste.Add(oKanalNode)

            FillLEDList(oKanalNode)



        Next

    End Sub
    ''' <summary>
    ''' Chooses the control class from the LED's type name, places the control at the position the
    ''' repository stores for that LED, makes it draggable and attaches a tooltip naming iKanal. A
    ''' type string that matches none of the five enum names creates no control, so that LED does
    ''' not appear.
    ''' </summary>
    Private Sub CreateLEDControl(ByVal oLED As ILED, ByVal iKanal As Integer)
        Dim oLEDControl As ILEDControl = Nothing

        ' LEDTyp is compared with enum member names as text, e.g. "Stripe6H" matches
        ' LED.enmLEDTyp.Stripe6H.ToString.
        Select Case oLED.LEDTyp
            Case LED.enmLEDTyp.Einzel.ToString
                oLEDControl = New ctlLED(CType(oLED, LED))
            Case LED.enmLEDTyp.Stripe3H.ToString
                oLEDControl = New ctlStripe3H(CType(oLED, LED))

            Case LED.enmLEDTyp.Stripe3V.ToString
                oLEDControl = New ctlStripe3V(CType(oLED, LED))

            Case LED.enmLEDTyp.Stripe6H.ToString
                oLEDControl = New ctlStripe6H(CType(oLED, LED))

            Case LED.enmLEDTyp.Stripe6V.ToString
                oLEDControl = New ctlStripe6V(CType(oLED, LED))

        End Select

        If oLEDControl IsNot Nothing Then
            oLEDControl.X = _Sequenzer.Repository.GetLEDLocation(oLED).X
            oLEDControl.Y = _Sequenzer.Repository.GetLEDLocation(oLED).Y

            _view.LEDContainer.Add(oLEDControl)
            oLEDControl.MakeMoveable()
            CreateLEDToolTip(oLEDControl, iKanal)
        End If

    End Sub
    ''' <summary>
    ''' Passes the program name and all channels to the generator and shows the returned text in the
    ''' view.
    ''' </summary>
    Public Sub DisplayCode()
        _view.ShowCode(MisthakenGenerator.GetCode(_view.Programmname, _Sequenzer.Kanäle))
    End Sub
    ''' <summary>
    ''' Clears the container, then creates one control per LED of each channel, passing the
    ''' channel's Kanalnummer for the tooltip rather than its list index.
    ''' </summary>
    Public Sub DisplayLEDControls()

        Dim oKanal As Kanal
        Dim oLED As LED

        _view.LEDContainer.Clear()

        For Each oKanal In _Sequenzer.Kanäle
            For Each oLED In oKanal.LEDs
                CreateLEDControl(oLED, oKanal.Kanalnummer)
            Next
        Next

    End Sub
    ''' <summary>
    ''' Replaces the node's children with one LEDNode per LED of its channel, each with the LED
    ''' context menu; AddLED calls it to refresh the node after adding.
    ''' </summary>
    Private Sub FillLEDList(ByVal oKanalNode As KanalNode)


        oKanalNode.Nodes.Clear()

        For Each iLED As ILED In oKanalNode.Kanal.LEDs

            Dim oLED As LEDNode = TreeHelper.GetLEDKnoten(iLED)
            oLED.ContextMenuStrip = _view.LEDContextMenu
            oKanalNode.Nodes.Add(oLED)

        Next

    End Sub


    ''' <summary>
    ''' Starts one new thread per channel and passes the channel as the thread argument; the threads
    ''' are not stored, and stopping works through the cancel flag.
    ''' </summary>
    Public Sub StartSequenzer()
        _Sequenzer.DeselectAllLEDs()
        ' Reset before the threads start; otherwise a stop requested earlier would end each new
        ' thread after its first pass.
        _CancelThreads = False
        Dim oThread As System.Threading.Thread
        Dim iKanal As Integer



        For iKanal = 0 To _Sequenzer.Kanäle.Count - 1
            oThread = New System.Threading.Thread(AddressOf ShowSequenz)
            oThread.Start(_Sequenzer.Kanäle(iKanal))
        Next

    End Sub
    ''' <summary>
    ''' Plays one channel's sequence in an endless loop: each character either pauses the thread or
    ''' switches the whole channel, and after each full pass the cancel flag decides whether to
    ''' repeat. Example: AVaV turns the channel on, waits 500 ms, turns it off and waits 500 ms, a
    ''' one-second cycle.
    ''' </summary>
    Private Sub ShowSequenz(ByVal oKanal As IKanal)

        ' An empty sequence or a channel without LEDs ends the thread at once, which also keeps
        ' the loop below from spinning without any sleep.
        If oKanal.Blinksequenz.Length = 0 Or oKanal.LEDs.Count = 0 Then Exit Sub

        Dim iIndex As Integer
        ' Read once, so changes to Blinksequenz during playback take effect only on the next
        ' start.
        Dim sSequence As String = oKanal.Blinksequenz


        Do While True
            For iIndex = 0 To sSequence.Length - 1

                ' Pauses in milliseconds: . 10, : 20, ; 50, I 100, N 200, M 300, V 500, S 1000; A
                ' turns the channel on and a turns it off.
                Select Case sSequence(iIndex)
                    Case "."
                        System.Threading.Thread.Sleep(10)
                    Case ":"
                        System.Threading.Thread.Sleep(20)
                    Case ";"
                        System.Threading.Thread.Sleep(50)
                    Case "I"
                        System.Threading.Thread.Sleep(100)
                    Case "N"
                        System.Threading.Thread.Sleep(200)
                    Case "M"
                        System.Threading.Thread.Sleep(300)
                    Case "V"
                        System.Threading.Thread.Sleep(500)
                    Case "S"
                        System.Threading.Thread.Sleep(1000)
                    Case "A"
                        oKanal.An()
                    Case "a"
                        oKanal.Aus()
                    ' Any other character, including a space, switches the channel off without
                    ' pausing.
                    Case Else
                        oKanal.Aus()
                End Select

                Application.DoEvents()

            Next

            ' Checked only here, after a complete pass, so a stop never cuts a sequence off
            ' partway through.
            If _CancelThreads Then
                Exit Do
            End If
        Loop

    End Sub
    ''' <summary>
    ''' Each AddLED_ variant does nothing unless a channel node is selected, because AddLED adds the
    ''' LED to that node's channel.
    ''' </summary>
    Public Sub AddLED_Einzel()
        If _view.SelectedKanalItem IsNot Nothing Then
            AddLED(New ctlLED)
        End If

    End Sub
    Public Sub AddLED_Stripe3H()

        If _view.SelectedKanalItem IsNot Nothing Then
            AddLED(New ctlStripe3H)
        End If

    End Sub
    Public Sub AddLED_Stripe3V()
        If _view.SelectedKanalItem IsNot Nothing Then
            AddLED(New ctlStripe3V)
        End If
    End Sub
    Public Sub AddLED_Stripe6V()
        If _view.SelectedKanalItem IsNot Nothing Then
            AddLED(New ctlStripe6V)
        End If

    End Sub
    Public Sub AddLED_Stripe6H()
        If _view.SelectedKanalItem IsNot Nothing Then
            AddLED(New ctlStripe6H)
        End If
    End Sub
    ''' <summary>
    ''' Gives the new LED a red colour, centres its control in the container, adds the LED to the
    ''' selected channel and the control to the view, then refreshes that channel's child nodes.
    ''' Example: a width of 801 gives X 400, because CInt rounds 400.5 to the even number.
    ''' </summary>
    Private Sub AddLED(ByVal oLEDControl As ILEDControl)

        oLEDControl.LED.Farbe = Drawing.Color.Red
        oLEDControl.X = CInt(_view.LEDContainerSize.Width / 2)
        oLEDControl.Y = CInt(_view.LEDContainerSize.Height / 2)

        _view.SelectedKanalItem.Kanal.LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()
        FillLEDList(_view.SelectedKanalItem)

        _ToolTip.SetToolTip(DirectCast(oLEDControl, Control), "Hallo Welt")
    End Sub
    ''' <summary>
    ''' Removes the selected LED from its parent channel's list, its tree node and its on-screen
    ''' control; with no LED node selected it does nothing.
    ''' </summary>
    Public Sub RemoveLED()
        If _view.SelectedLEDItem Is Nothing Then
            Exit Sub
        End If

        Dim oLED As LED = _view.SelectedLEDItem.LED
        ' The LED node's tree parent is taken as its channel node, as FillLEDList builds the tree.
        Dim oKanalNode As KanalNode = CType(_view.SelectedLEDItem.Parent, KanalNode)
        Dim oKanal As Kanal = CType(oKanalNode.Kanal, Kanal)

        oKanal.LEDs.Remove(_view.SelectedLEDItem.LED)
        _view.SelectedLEDItem.Remove()

        Dim oCtl As Control

        For Each oCtl In _view.LEDContainer
            If TypeOf oCtl Is ILEDControl Then
                ' Is compares references, so only the control built for this exact LED instance
                ' matches.
                If CType(oCtl, ILEDControl).LED Is oLED Then
                    _view.LEDContainer.Remove(oCtl)
                End If
            End If

        Next

    End Sub
    ''' <summary>
    ''' When both a channel and an LED are selected, the LED wins because it is assigned last;
    ''' showing an LED also marks it Selected and remembers it for DeselectAll.
    ''' </summary>
    Public Sub DisplayItemPropertys()

        If _view.SelectedKanalItem IsNot Nothing Then
            _view.PropertyViewer = _view.SelectedKanalItem.Kanal
        End If
        If _view.SelectedLEDItem IsNot Nothing Then
            _SelectedLEDNode = _view.SelectedLEDItem
            _view.PropertyViewer = _SelectedLEDNode.LED
            _SelectedLEDNode.LED.Selected = True

        End If
    End Sub
    ''' <summary>
    ''' Clears the tree, property viewer and LED controls, replaces the model with a new Sequenzer,
    ''' redraws its channels and sets the name to Neu.
    ''' </summary>
    Public Sub NewProjekt()
        _view.Kanalliste.Clear()
        _view.PropertyViewer = Nothing
        ' Must come before DisplayTreeView so the tree shows the new model's channels.
        _Sequenzer = New Sequenzer(10)
        _view.LEDContainer.Clear()
        DisplayTreeView()
        _view.Programmname = "Neu"

    End Sub
    ''' <summary>
    ''' Tooltip has three lines: colour and channel number, LED type, then the control's location,
    ''' e.g. Color [Red] (Kanal: 2), Stripe6H, {X=10,Y=20}.
    ''' </summary>
    Private Sub CreateLEDToolTip(ByVal oLED As ILEDControl, ByVal iKanal As Integer)
        Dim oText As New System.Text.StringBuilder
        oText.Append(String.Format("{0} (Kanal: {1})", oLED.LED.Farbe.ToString, iKanal.ToString))
        oText.Append(ControlChars.NewLine)
        oText.Append(oLED.LED.LEDTyp)
        oText.Append(ControlChars.NewLine)
        oText.Append(oLED.Location.ToString)

        _ToolTip.SetToolTip(DirectCast(oLED, Control), oText.ToString)
    End Sub
    ''' <summary>
    ''' Builds a fixed demo of twelve stripes, three per channel on channels 0 to 3 with one colour
    ''' each, and sets the sequences: green AVaV, white ASaS, red ANaN, blue AMaM. Kanäle needs at
    ''' least four entries. Controls are placed through Left and Top, and no tooltips or tree nodes
    ''' are made here.
    ''' </summary>
    Public Sub CreateTestprogramm()

        Dim oLEDControl As ILEDControl

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.LimeGreen
        CType(oLEDControl, ctlStripe6H).Left = 55
        CType(oLEDControl, ctlStripe6H).Top = 259
        _Sequenzer.Kanäle(0).LEDs.Add(oLEDControl.LED)
        ' On 500 ms, off 500 ms, a one-second cycle.
        _Sequenzer.Kanäle(0).Blinksequenz = "AVaV"
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()


        oLEDControl = New ctlStripe6V
        oLEDControl.LED.Farbe = Color.White
        CType(oLEDControl, ctlStripe6V).Left = 195
        CType(oLEDControl, ctlStripe6V).Top = 116
        _Sequenzer.Kanäle(1).LEDs.Add(oLEDControl.LED)
        ' On 1000 ms, off 1000 ms, a two-second cycle.
        _Sequenzer.Kanäle(1).Blinksequenz = "ASaS"
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6V
        oLEDControl.LED.Farbe = Color.Blue
        CType(oLEDControl, ctlStripe6V).Left = 195
        CType(oLEDControl, ctlStripe6V).Top = 323
        _Sequenzer.Kanäle(3).LEDs.Add(oLEDControl.LED)
        _Sequenzer.Kanäle(3).Blinksequenz = "AMaM"
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.Red
        CType(oLEDControl, ctlStripe6H).Left = 261
        CType(oLEDControl, ctlStripe6H).Top = 259
        _Sequenzer.Kanäle(2).LEDs.Add(oLEDControl.LED)
        _Sequenzer.Kanäle(2).Blinksequenz = "ANaN"
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        ' Later stripes of a channel only join its LED list; the sequence already set for that
        ' channel switches them together.
        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.Red

        CType(oLEDControl, ctlStripe6H).Left = 646
        CType(oLEDControl, ctlStripe6H).Top = 80
        _Sequenzer.Kanäle(2).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.LimeGreen
        CType(oLEDControl, ctlStripe6H).Left = 438
        CType(oLEDControl, ctlStripe6H).Top = 80
        _Sequenzer.Kanäle(0).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.Red
        CType(oLEDControl, ctlStripe6H).Left = 438
        CType(oLEDControl, ctlStripe6H).Top = 212
        _Sequenzer.Kanäle(2).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.LimeGreen
        CType(oLEDControl, ctlStripe6H).Left = 646
        CType(oLEDControl, ctlStripe6H).Top = 212
        _Sequenzer.Kanäle(0).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.White
        CType(oLEDControl, ctlStripe6H).Left = 438
        CType(oLEDControl, ctlStripe6H).Top = 341
        _Sequenzer.Kanäle(1).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.Blue
        CType(oLEDControl, ctlStripe6H).Left = 646
        CType(oLEDControl, ctlStripe6H).Top = 341
        _Sequenzer.Kanäle(3).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.White
        CType(oLEDControl, ctlStripe6H).Left = 646
        CType(oLEDControl, ctlStripe6H).Top = 474
        _Sequenzer.Kanäle(1).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()

        oLEDControl = New ctlStripe6H
        oLEDControl.LED.Farbe = Color.Blue
        CType(oLEDControl, ctlStripe6H).Left = 438
        CType(oLEDControl, ctlStripe6H).Top = 474
        _Sequenzer.Kanäle(3).LEDs.Add(oLEDControl.LED)
        _view.LEDContainer.Add(oLEDControl)
        oLEDControl.MakeMoveable()
    End Sub


End Class
