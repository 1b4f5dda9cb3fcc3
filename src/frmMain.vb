''' <summary>
''' Serves as the main window of the LED editor and passes every user action to a Presenter. The
''' Presenter then reads and changes the window only through the IMainView members in the region
''' below. Load creates the Presenter and must run before any other handler can work. The other
''' handlers wrap a single Presenter call, or a short fixed sequence of calls, in Try/Catch and show
''' any exception's full text in a message box. The file dialogs for opening and saving are shown
''' here, and only the chosen path goes to the Presenter.
''' </summary>
Public Class frmMain
    Implements IMainView

    ''' <summary>
    ''' Created in frmMain_Load and Nothing until then.
    ''' </summary>
    Dim _presenter As Presenter

    ''' <summary>
    ''' e.Cancel is never set, so the form closes even when stopping the Sequenzer throws; the
    ''' exception text is only shown first.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            _presenter.StopSequenzer()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The Presenter receives this form as its IMainView, so the steps after this line can
            ' already reach the panel, tree and property grid.
            _presenter = New Presenter(Me)
            _presenter.DisplayBackground()
            _presenter.CreateTestprogramm()
            ' The tree is displayed last, after CreateTestprogramm, so its nodes come from the
            ' program just created.
            _presenter.DisplayTreeView()


            Me.Text += " - Version " & Application.ProductVersion & " ©2009 by M. Mustermann"

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        End Sub


    Private Sub tbStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStart.Click

        Try
            _presenter.StartSequenzer()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub tbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStop.Click
        Try
            _presenter.StopSequenzer()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            _presenter.DisplayItemPropertys()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' BeforeSelect fires before AfterSelect, so DeselectAll clears the old selection before
    ''' DisplayItemPropertys reads the new one; the event is never cancelled.
    ''' </summary>
    Private Sub TreeView1_BeforeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        Try
            _presenter.DeselectAll()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub EntfernenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntfernenToolStripMenuItem.Click
        Try
            _presenter.RemoveLED()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each add-menu entry maps to its own Presenter method, one per LED layout; where the LED goes
    ''' is left to the Presenter.
    ''' </summary>
    Private Sub mnuAddLED_5mm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddLED_5mm.Click
        Try
            _presenter.AddLED_Einzel()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub mnuAddLED_6erH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddLED_6erH.Click
        Try
            _presenter.AddLED_Stripe6H()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub mnuAddLED_6erV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddLED_6erV.Click
        Try
            _presenter.AddLED_Stripe6V()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub mnuAddLED_3erH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddLED_3erH.Click
        Try
            _presenter.AddLED_Stripe3H()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub mnuAddLED_3erV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddLED_3erV.Click
        Try
            _presenter.AddLED_Stripe3V()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub tbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNew.Click
        Try
            _presenter.NewProjekt()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub tbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOpen.Click
        Try
            ' A cancelled dialog leaves the current project untouched; on OK the tree and then the
            ' LED controls are rebuilt from the loaded file.
            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _presenter.LoadProject(OpenFileDialog1.FileName)
                _presenter.DisplayTreeView()
                _presenter.DisplayLEDControls()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
        Try
            ' The chosen path is passed on unchanged; cancelling saves nothing.
            If SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _presenter.SaveProject(SaveFileDialog1.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub tbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbExport.Click

        Try
            _presenter.DisplayCode()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


#Region "IView Implementierung"
    ''' <summary>
    ''' Exposes Panel1's ControlCollection as a non-generic IList, so controls the Presenter adds or
    ''' removes appear in or vanish from the panel at once.
    ''' </summary>
    Public ReadOnly Property LEDContainer() As System.Collections.IList Implements IMainView.LEDContainer
        Get
            Return Panel1.Controls
        End Get
    End Property

    Public Property BackgroundImage() As System.Drawing.Image Implements IMainView.BackgroundImage
        Get
            Return Panel1.BackgroundImage
        End Get
        Set(ByVal value As System.Drawing.Image)
            Panel1.BackgroundImage = value
        End Set
    End Property


    ''' <summary>
    ''' Nodes added to this list show up directly in TreeView1.
    ''' </summary>
    Public ReadOnly Property Kanalliste() As System.Collections.IList Implements IMainView.Kanalliste
        Get
            Return TreeView1.Nodes
        End Get
    End Property

    Public ReadOnly Property LEDContextMenu() As System.Windows.Forms.ContextMenuStrip Implements IMainView.LEDContextMenu
        Get
            Return conLED
        End Get
    End Property

    Public ReadOnly Property KanalContextMenu() As System.Windows.Forms.ContextMenuStrip Implements IMainView.KanalContextMenu
        Get
            Return conKanal
        End Get
    End Property

    Public ReadOnly Property LEDContainerSize() As System.Drawing.Size Implements IMainView.LEDContainerSize
        Get
            Return Panel1.Size
        End Get
    End Property

    Public Property SelectedKanalItem() As LEDSimulator.KanalNode Implements IMainView.SelectedKanalItem
        Get
            ' TypeOf on Nothing is False, so with no selection, or with an LEDNode selected, the
            ' getter returns Nothing.
            If TypeOf (TreeView1.SelectedNode) Is KanalNode Then
                Return CType(TreeView1.SelectedNode, KanalNode)
            End If
            Return Nothing
        End Get
        Set(ByVal value As LEDSimulator.KanalNode)
            ' SelectedKanalItem and SelectedLEDItem share TreeView1.SelectedNode, so setting
            ' either changes what both return; the change also raises the Before/AfterSelect
            ' handlers above.
            TreeView1.SelectedNode = value
        End Set
    End Property

    Public Property SelectedLEDItem() As LEDSimulator.LEDNode Implements IMainView.SelectedLEDItem
        Get
            If TypeOf (TreeView1.SelectedNode) Is LEDNode Then
                Return CType(TreeView1.SelectedNode, LEDNode)
            End If
            Return Nothing

        End Get
        Set(ByVal value As LEDSimulator.LEDNode)
            TreeView1.SelectedNode = value
        End Set
    End Property

    Public Property PropertyViewer() As Object Implements IMainView.PropertyViewer
        Get
            Return PropertyGrid1.SelectedObject
        End Get
        Set(ByVal value As Object)
            ' The PropertyGrid edits the given object's public properties in place, so changes
            ' made by the user land directly in that object.
            PropertyGrid1.SelectedObject = value
        End Set
    End Property

    Public Property Programmname() As String Implements IMainView.Programmname
        Get
            Return txtProgrammName.Text
        End Get
        Set(ByVal value As String)
            txtProgrammName.Text = value

        End Set
    End Property

    Public Sub ShowCode(ByVal sCode As String) Implements IMainView.ShowCode
        Try
            Dim frm As New frmCode
            ' The code text is placed in frmCode before it is shown; ShowDialog blocks until that
            ' window is closed.
            frm.txtCode.Text = sCode
            frm.ShowDialog(Me)
            ' A form shown with ShowDialog is not disposed when closed, so it is disposed
            ' explicitly here.
            frm.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


#End Region

End Class
