<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBlinksequenz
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
        Me.txtBlinksequenz = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btn10 = New System.Windows.Forms.Button
        Me.btn20 = New System.Windows.Forms.Button
        Me.btn50 = New System.Windows.Forms.Button
        Me.btn100 = New System.Windows.Forms.Button
        Me.btn200 = New System.Windows.Forms.Button
        Me.btn300 = New System.Windows.Forms.Button
        Me.btn500 = New System.Windows.Forms.Button
        Me.btn1000 = New System.Windows.Forms.Button
        Me.btnAn = New System.Windows.Forms.Button
        Me.btnAus = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtBlinksequenz
        '
        Me.txtBlinksequenz.Location = New System.Drawing.Point(31, 159)
        Me.txtBlinksequenz.Name = "txtBlinksequenz"
        Me.txtBlinksequenz.Size = New System.Drawing.Size(270, 20)
        Me.txtBlinksequenz.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(146, 195)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(227, 195)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Ab&brechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btn10
        '
        Me.btn10.Location = New System.Drawing.Point(31, 27)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(63, 23)
        Me.btn10.TabIndex = 3
        Me.btn10.Tag = "."
        Me.btn10.Text = "10 ms"
        Me.btn10.UseVisualStyleBackColor = True
        '
        'btn20
        '
        Me.btn20.Location = New System.Drawing.Point(31, 56)
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(63, 23)
        Me.btn20.TabIndex = 4
        Me.btn20.Tag = ":"
        Me.btn20.Text = "20 ms"
        Me.btn20.UseVisualStyleBackColor = True
        '
        'btn50
        '
        Me.btn50.Location = New System.Drawing.Point(31, 85)
        Me.btn50.Name = "btn50"
        Me.btn50.Size = New System.Drawing.Size(63, 23)
        Me.btn50.TabIndex = 5
        Me.btn50.Tag = ";"
        Me.btn50.Text = "50 ms"
        Me.btn50.UseVisualStyleBackColor = True
        '
        'btn100
        '
        Me.btn100.Location = New System.Drawing.Point(31, 114)
        Me.btn100.Name = "btn100"
        Me.btn100.Size = New System.Drawing.Size(63, 23)
        Me.btn100.TabIndex = 6
        Me.btn100.Tag = "I"
        Me.btn100.Text = "100 ms"
        Me.btn100.UseVisualStyleBackColor = True
        '
        'btn200
        '
        Me.btn200.Location = New System.Drawing.Point(137, 27)
        Me.btn200.Name = "btn200"
        Me.btn200.Size = New System.Drawing.Size(63, 23)
        Me.btn200.TabIndex = 7
        Me.btn200.Tag = "N"
        Me.btn200.Text = "200 ms"
        Me.btn200.UseVisualStyleBackColor = True
        '
        'btn300
        '
        Me.btn300.Location = New System.Drawing.Point(137, 56)
        Me.btn300.Name = "btn300"
        Me.btn300.Size = New System.Drawing.Size(63, 23)
        Me.btn300.TabIndex = 8
        Me.btn300.Tag = "M"
        Me.btn300.Text = "300 ms"
        Me.btn300.UseVisualStyleBackColor = True
        '
        'btn500
        '
        Me.btn500.Location = New System.Drawing.Point(137, 85)
        Me.btn500.Name = "btn500"
        Me.btn500.Size = New System.Drawing.Size(63, 23)
        Me.btn500.TabIndex = 9
        Me.btn500.Tag = "V"
        Me.btn500.Text = "500 ms"
        Me.btn500.UseVisualStyleBackColor = True
        '
        'btn1000
        '
        Me.btn1000.Location = New System.Drawing.Point(137, 114)
        Me.btn1000.Name = "btn1000"
        Me.btn1000.Size = New System.Drawing.Size(63, 23)
        Me.btn1000.TabIndex = 10
        Me.btn1000.Tag = "S"
        Me.btn1000.Text = "1 s"
        Me.btn1000.UseVisualStyleBackColor = True
        '
        'btnAn
        '
        Me.btnAn.Location = New System.Drawing.Point(238, 27)
        Me.btnAn.Name = "btnAn"
        Me.btnAn.Size = New System.Drawing.Size(63, 23)
        Me.btnAn.TabIndex = 11
        Me.btnAn.Tag = "A"
        Me.btnAn.Text = "An"
        Me.btnAn.UseVisualStyleBackColor = True
        '
        'btnAus
        '
        Me.btnAus.Location = New System.Drawing.Point(238, 56)
        Me.btnAus.Name = "btnAus"
        Me.btnAus.Size = New System.Drawing.Size(63, 23)
        Me.btnAus.TabIndex = 12
        Me.btnAus.Tag = "a"
        Me.btnAus.Text = "Aus"
        Me.btnAus.UseVisualStyleBackColor = True
        '
        'frmBlinksequenz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(314, 229)
        Me.Controls.Add(Me.btnAus)
        Me.Controls.Add(Me.btnAn)
        Me.Controls.Add(Me.btn1000)
        Me.Controls.Add(Me.btn500)
        Me.Controls.Add(Me.btn300)
        Me.Controls.Add(Me.btn200)
        Me.Controls.Add(Me.btn100)
        Me.Controls.Add(Me.btn50)
        Me.Controls.Add(Me.btn20)
        Me.Controls.Add(Me.btn10)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtBlinksequenz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBlinksequenz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Blinksequenz Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBlinksequenz As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btn10 As System.Windows.Forms.Button
    Friend WithEvents btn20 As System.Windows.Forms.Button
    Friend WithEvents btn50 As System.Windows.Forms.Button
    Friend WithEvents btn100 As System.Windows.Forms.Button
    Friend WithEvents btn200 As System.Windows.Forms.Button
    Friend WithEvents btn300 As System.Windows.Forms.Button
    Friend WithEvents btn500 As System.Windows.Forms.Button
    Friend WithEvents btn1000 As System.Windows.Forms.Button
    Friend WithEvents btnAn As System.Windows.Forms.Button
    Friend WithEvents btnAus As System.Windows.Forms.Button
End Class
