<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigureSound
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigureSound))
        Me.lstSounds = New System.Windows.Forms.ListBox
        Me.lblSound1 = New System.Windows.Forms.Label
        Me.lblSound2 = New System.Windows.Forms.Label
        Me.txtFrequency = New System.Windows.Forms.TextBox
        Me.txtPlusOrMinus = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblMhz = New System.Windows.Forms.Label
        Me.lblMhz2 = New System.Windows.Forms.Label
        Me.txtTag = New System.Windows.Forms.TextBox
        Me.lblOptionalTag = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstSounds
        '
        Me.lstSounds.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSounds.FormattingEnabled = True
        Me.lstSounds.ItemHeight = 20
        Me.lstSounds.Location = New System.Drawing.Point(69, 54)
        Me.lstSounds.Name = "lstSounds"
        Me.lstSounds.Size = New System.Drawing.Size(106, 84)
        Me.lstSounds.TabIndex = 0
        '
        'lblSound1
        '
        Me.lblSound1.AutoSize = True
        Me.lblSound1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSound1.Location = New System.Drawing.Point(225, 86)
        Me.lblSound1.Name = "lblSound1"
        Me.lblSound1.Size = New System.Drawing.Size(0, 20)
        Me.lblSound1.TabIndex = 1
        '
        'lblSound2
        '
        Me.lblSound2.AutoSize = True
        Me.lblSound2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSound2.Location = New System.Drawing.Point(75, 207)
        Me.lblSound2.Name = "lblSound2"
        Me.lblSound2.Size = New System.Drawing.Size(204, 20)
        Me.lblSound2.TabIndex = 2
        Me.lblSound2.Text = "Play sound 2 if frequency is "
        '
        'txtFrequency
        '
        Me.txtFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrequency.Location = New System.Drawing.Point(285, 204)
        Me.txtFrequency.Name = "txtFrequency"
        Me.txtFrequency.Size = New System.Drawing.Size(68, 26)
        Me.txtFrequency.TabIndex = 3
        Me.txtFrequency.Text = "2448"
        Me.ToolTip1.SetToolTip(Me.txtFrequency, "Enter 9999 to turn off")
        '
        'txtPlusOrMinus
        '
        Me.txtPlusOrMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlusOrMinus.Location = New System.Drawing.Point(285, 262)
        Me.txtPlusOrMinus.Name = "txtPlusOrMinus"
        Me.txtPlusOrMinus.Size = New System.Drawing.Size(68, 26)
        Me.txtPlusOrMinus.TabIndex = 4
        Me.txtPlusOrMinus.Text = "47"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(252, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "+/-"
        '
        'lblMhz
        '
        Me.lblMhz.AutoSize = True
        Me.lblMhz.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMhz.Location = New System.Drawing.Point(359, 207)
        Me.lblMhz.Name = "lblMhz"
        Me.lblMhz.Size = New System.Drawing.Size(42, 20)
        Me.lblMhz.TabIndex = 6
        Me.lblMhz.Text = "MHz"
        '
        'lblMhz2
        '
        Me.lblMhz2.AutoSize = True
        Me.lblMhz2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMhz2.Location = New System.Drawing.Point(359, 265)
        Me.lblMhz2.Name = "lblMhz2"
        Me.lblMhz2.Size = New System.Drawing.Size(42, 20)
        Me.lblMhz2.TabIndex = 7
        Me.lblMhz2.Text = "MHz"
        '
        'txtTag
        '
        Me.txtTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTag.Location = New System.Drawing.Point(285, 320)
        Me.txtTag.Name = "txtTag"
        Me.txtTag.Size = New System.Drawing.Size(152, 26)
        Me.txtTag.TabIndex = 8
        Me.txtTag.Text = "Wi-Fi"
        '
        'lblOptionalTag
        '
        Me.lblOptionalTag.AutoSize = True
        Me.lblOptionalTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptionalTag.Location = New System.Drawing.Point(243, 323)
        Me.lblOptionalTag.Name = "lblOptionalTag"
        Me.lblOptionalTag.Size = New System.Drawing.Size(36, 20)
        Me.lblOptionalTag.TabIndex = 9
        Me.lblOptionalTag.Text = "Tag"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(524, 24)
        Me.MenuStrip1.TabIndex = 10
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
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'frmConfigureSound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 406)
        Me.Controls.Add(Me.lblOptionalTag)
        Me.Controls.Add(Me.txtTag)
        Me.Controls.Add(Me.lblMhz2)
        Me.Controls.Add(Me.lblMhz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPlusOrMinus)
        Me.Controls.Add(Me.txtFrequency)
        Me.Controls.Add(Me.lblSound2)
        Me.Controls.Add(Me.lblSound1)
        Me.Controls.Add(Me.lstSounds)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigureSound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure Sound and Tag"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstSounds As System.Windows.Forms.ListBox
    Friend WithEvents lblSound1 As System.Windows.Forms.Label
    Friend WithEvents lblSound2 As System.Windows.Forms.Label
    Friend WithEvents txtFrequency As System.Windows.Forms.TextBox
    Friend WithEvents txtPlusOrMinus As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMhz As System.Windows.Forms.Label
    Friend WithEvents lblMhz2 As System.Windows.Forms.Label
    Friend WithEvents txtTag As System.Windows.Forms.TextBox
    Friend WithEvents lblOptionalTag As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
