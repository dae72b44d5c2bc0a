<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGPS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGPS))
        Me.btnOpenComPort = New System.Windows.Forms.Button()
        Me.btnCloseComPort = New System.Windows.Forms.Button()
        Me.lstComPorts = New System.Windows.Forms.ListBox()
        Me.lstBaudRate = New System.Windows.Forms.ListBox()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOpenComPort
        '
        Me.btnOpenComPort.Location = New System.Drawing.Point(24, 45)
        Me.btnOpenComPort.Name = "btnOpenComPort"
        Me.btnOpenComPort.Size = New System.Drawing.Size(110, 30)
        Me.btnOpenComPort.TabIndex = 0
        Me.btnOpenComPort.Text = "Open COM port"
        Me.btnOpenComPort.UseVisualStyleBackColor = True
        '
        'btnCloseComPort
        '
        Me.btnCloseComPort.Location = New System.Drawing.Point(24, 85)
        Me.btnCloseComPort.Name = "btnCloseComPort"
        Me.btnCloseComPort.Size = New System.Drawing.Size(110, 30)
        Me.btnCloseComPort.TabIndex = 1
        Me.btnCloseComPort.Text = "Close COM port"
        Me.btnCloseComPort.UseVisualStyleBackColor = True
        '
        'lstComPorts
        '
        Me.lstComPorts.FormattingEnabled = True
        Me.lstComPorts.Location = New System.Drawing.Point(160, 45)
        Me.lstComPorts.Name = "lstComPorts"
        Me.lstComPorts.Size = New System.Drawing.Size(120, 82)
        Me.lstComPorts.TabIndex = 2
        '
        'lstBaudRate
        '
        Me.lstBaudRate.FormattingEnabled = True
        Me.lstBaudRate.Location = New System.Drawing.Point(300, 45)
        Me.lstBaudRate.Name = "lstBaudRate"
        Me.lstBaudRate.Size = New System.Drawing.Size(120, 82)
        Me.lstBaudRate.TabIndex = 3
        '
        'lblPosition
        '
        Me.lblPosition.AutoSize = True
        Me.lblPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosition.Location = New System.Drawing.Point(20, 145)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(0, 20)
        Me.lblPosition.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(444, 24)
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
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'frmGPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 190)
        Me.Controls.Add(Me.lblPosition)
        Me.Controls.Add(Me.lstBaudRate)
        Me.Controls.Add(Me.lstComPorts)
        Me.Controls.Add(Me.btnCloseComPort)
        Me.Controls.Add(Me.btnOpenComPort)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGPS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GPS"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOpenComPort As System.Windows.Forms.Button
    Friend WithEvents btnCloseComPort As System.Windows.Forms.Button
    Friend WithEvents lstComPorts As System.Windows.Forms.ListBox
    Friend WithEvents lstBaudRate As System.Windows.Forms.ListBox
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
