<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColorValues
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColorValues))
        Me.lblGreenValue = New System.Windows.Forms.Label()
        Me.lblYellowValue = New System.Windows.Forms.Label()
        Me.lblRedValue = New System.Windows.Forms.Label()
        Me.txtGreen = New System.Windows.Forms.TextBox()
        Me.txtYellow = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblGreenValue
        '
        Me.lblGreenValue.AutoSize = True
        Me.lblGreenValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreenValue.Location = New System.Drawing.Point(75, 80)
        Me.lblGreenValue.Name = "lblGreenValue"
        Me.lblGreenValue.Size = New System.Drawing.Size(162, 20)
        Me.lblGreenValue.TabIndex = 0
        Me.lblGreenValue.Text = "Maximum green value"
        '
        'lblYellowValue
        '
        Me.lblYellowValue.AutoSize = True
        Me.lblYellowValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYellowValue.Location = New System.Drawing.Point(75, 137)
        Me.lblYellowValue.Name = "lblYellowValue"
        Me.lblYellowValue.Size = New System.Drawing.Size(163, 20)
        Me.lblYellowValue.TabIndex = 1
        Me.lblYellowValue.Text = "Maximum yellow value"
        '
        'lblRedValue
        '
        Me.lblRedValue.AutoSize = True
        Me.lblRedValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedValue.Location = New System.Drawing.Point(60, 201)
        Me.lblRedValue.Name = "lblRedValue"
        Me.lblRedValue.Size = New System.Drawing.Size(341, 20)
        Me.lblRedValue.TabIndex = 2
        Me.lblRedValue.Text = "Red value is anything greater than yellow value."
        '
        'txtGreen
        '
        Me.txtGreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGreen.Location = New System.Drawing.Point(275, 77)
        Me.txtGreen.Name = "txtGreen"
        Me.txtGreen.Size = New System.Drawing.Size(100, 26)
        Me.txtGreen.TabIndex = 3
        Me.txtGreen.Text = "0.18"
        Me.ToolTip1.SetToolTip(Me.txtGreen, "Example: 0.18")
        '
        'txtYellow
        '
        Me.txtYellow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYellow.Location = New System.Drawing.Point(275, 134)
        Me.txtYellow.Name = "txtYellow"
        Me.txtYellow.Size = New System.Drawing.Size(100, 26)
        Me.txtYellow.TabIndex = 4
        Me.txtYellow.Text = "5.8"
        Me.ToolTip1.SetToolTip(Me.txtYellow, "Example: 5.8")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(452, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'frmColorValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 309)
        Me.Controls.Add(Me.txtYellow)
        Me.Controls.Add(Me.txtGreen)
        Me.Controls.Add(Me.lblRedValue)
        Me.Controls.Add(Me.lblYellowValue)
        Me.Controls.Add(Me.lblGreenValue)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColorValues"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Values for Colors"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGreenValue As System.Windows.Forms.Label
    Friend WithEvents lblYellowValue As System.Windows.Forms.Label
    Friend WithEvents lblRedValue As System.Windows.Forms.Label
    Friend WithEvents txtGreen As System.Windows.Forms.TextBox
    Friend WithEvents txtYellow As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
