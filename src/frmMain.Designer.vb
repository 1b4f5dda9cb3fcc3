<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbNew = New System.Windows.Forms.ToolStripButton
        Me.tbOpen = New System.Windows.Forms.ToolStripButton
        Me.tbSave = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tbStart = New System.Windows.Forms.ToolStripButton
        Me.tbStop = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtProgrammName = New System.Windows.Forms.ToolStripTextBox
        Me.tbExport = New System.Windows.Forms.ToolStripButton
        Me.panNav = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.conKanal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LEDHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddLED_5mm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddLED_6erH = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddLED_6erV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddLED_3erH = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddLED_3erV = New System.Windows.Forms.ToolStripMenuItem
        Me.conLED = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.panNav.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.conKanal.SuspendLayout()
        Me.conLED.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbNew, Me.tbOpen, Me.tbSave, Me.toolStripSeparator, Me.tbStart, Me.tbStop, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.txtProgrammName, Me.tbExport})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(971, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbNew
        '
        Me.tbNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbNew.Image = CType(resources.GetObject("tbNew.Image"), System.Drawing.Image)
        Me.tbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbNew.Name = "tbNew"
        Me.tbNew.Size = New System.Drawing.Size(23, 22)
        Me.tbNew.Text = "&Neu"
        '
        'tbOpen
        '
        Me.tbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbOpen.Image = CType(resources.GetObject("tbOpen.Image"), System.Drawing.Image)
        Me.tbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbOpen.Name = "tbOpen"
        Me.tbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tbOpen.Text = "Ö&ffnen"
        '
        'tbSave
        '
        Me.tbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSave.Image = CType(resources.GetObject("tbSave.Image"), System.Drawing.Image)
        Me.tbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Size = New System.Drawing.Size(23, 22)
        Me.tbSave.Text = "&Speichern"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'tbStart
        '
        Me.tbStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbStart.Image = CType(resources.GetObject("tbStart.Image"), System.Drawing.Image)
        Me.tbStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbStart.Name = "tbStart"
        Me.tbStart.Size = New System.Drawing.Size(23, 22)
        Me.tbStart.Text = "Start"
        '
        'tbStop
        '
        Me.tbStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbStop.Image = CType(resources.GetObject("tbStop.Image"), System.Drawing.Image)
        Me.tbStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbStop.Name = "tbStop"
        Me.tbStop.Size = New System.Drawing.Size(23, 22)
        Me.tbStop.Text = "Stop"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripLabel1.Text = "Programmname:"
        '
        'txtProgrammName
        '
        Me.txtProgrammName.BackColor = System.Drawing.SystemColors.Info
        Me.txtProgrammName.Name = "txtProgrammName"
        Me.txtProgrammName.Size = New System.Drawing.Size(100, 25)
        Me.txtProgrammName.Text = "Testprogramm"
        '
        'tbExport
        '
        Me.tbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbExport.Image = CType(resources.GetObject("tbExport.Image"), System.Drawing.Image)
        Me.tbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExport.Name = "tbExport"
        Me.tbExport.Size = New System.Drawing.Size(23, 22)
        Me.tbExport.Text = "Code Export"
        '
        'panNav
        '
        Me.panNav.Controls.Add(Me.SplitContainer1)
        Me.panNav.Dock = System.Windows.Forms.DockStyle.Left
        Me.panNav.Location = New System.Drawing.Point(0, 25)
        Me.panNav.Name = "panNav"
        Me.panNav.Size = New System.Drawing.Size(206, 529)
        Me.panNav.TabIndex = 5
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PropertyGrid1)
        Me.SplitContainer1.Size = New System.Drawing.Size(206, 529)
        Me.SplitContainer1.SplitterDistance = 285
        Me.SplitContainer1.TabIndex = 0
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(206, 285)
        Me.TreeView1.TabIndex = 0
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(206, 240)
        Me.PropertyGrid1.TabIndex = 0
        '
        'conKanal
        '
        Me.conKanal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LEDHinzufügenToolStripMenuItem})
        Me.conKanal.Name = "conKanal"
        Me.conKanal.Size = New System.Drawing.Size(158, 26)
        '
        'LEDHinzufügenToolStripMenuItem
        '
        Me.LEDHinzufügenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddLED_5mm, Me.mnuAddLED_6erH, Me.mnuAddLED_6erV, Me.mnuAddLED_3erH, Me.mnuAddLED_3erV})
        Me.LEDHinzufügenToolStripMenuItem.Name = "LEDHinzufügenToolStripMenuItem"
        Me.LEDHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.LEDHinzufügenToolStripMenuItem.Text = "LED hinzufügen"
        '
        'mnuAddLED_5mm
        '
        Me.mnuAddLED_5mm.Name = "mnuAddLED_5mm"
        Me.mnuAddLED_5mm.Size = New System.Drawing.Size(199, 22)
        Me.mnuAddLED_5mm.Text = "Einzel"
        '
        'mnuAddLED_6erH
        '
        Me.mnuAddLED_6erH.Name = "mnuAddLED_6erH"
        Me.mnuAddLED_6erH.Size = New System.Drawing.Size(199, 22)
        Me.mnuAddLED_6erH.Text = "6er Streifen (Horizontal)"
        '
        'mnuAddLED_6erV
        '
        Me.mnuAddLED_6erV.Name = "mnuAddLED_6erV"
        Me.mnuAddLED_6erV.Size = New System.Drawing.Size(199, 22)
        Me.mnuAddLED_6erV.Text = "6er Streifen (Vertikal)"
        '
        'mnuAddLED_3erH
        '
        Me.mnuAddLED_3erH.Name = "mnuAddLED_3erH"
        Me.mnuAddLED_3erH.Size = New System.Drawing.Size(199, 22)
        Me.mnuAddLED_3erH.Text = "3er Streifen (Horizontal)"
        '
        'mnuAddLED_3erV
        '
        Me.mnuAddLED_3erV.Name = "mnuAddLED_3erV"
        Me.mnuAddLED_3erV.Size = New System.Drawing.Size(199, 22)
        Me.mnuAddLED_3erV.Text = "3er Streifen (Vertikal)"
        '
        'conLED
        '
        Me.conLED.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntfernenToolStripMenuItem})
        Me.conLED.Name = "conLED"
        Me.conLED.Size = New System.Drawing.Size(126, 26)
        '
        'EntfernenToolStripMenuItem
        '
        Me.EntfernenToolStripMenuItem.Name = "EntfernenToolStripMenuItem"
        Me.EntfernenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.EntfernenToolStripMenuItem.Text = "Entfernen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BackgroundImage = My.Resources.Resources.SimuBG21
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(206, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(765, 529)
        Me.Panel1.TabIndex = 0
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "ledp"
        Me.SaveFileDialog1.Filter = "LED Projekte (*.ledp)|*.ledp"
        Me.SaveFileDialog1.Title = "LED Projekt Speichern"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "ledp"
        Me.OpenFileDialog1.Filter = "LED Projekte (*.ledp)|*.ledp"
        Me.OpenFileDialog1.Title = "LED Projekt öffnen"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(971, 554)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panNav)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MK LED Simulator"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panNav.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.conKanal.ResumeLayout(False)
        Me.conLED.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panNav As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents conKanal As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LEDHinzufügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents conLED As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EntfernenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLED_5mm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLED_6erH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLED_6erV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLED_3erH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLED_3erV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtProgrammName As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
