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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnOpenComPort = New System.Windows.Forms.Button()
        Me.lstComPorts = New System.Windows.Forms.ListBox()
        Me.lstBaudRate = New System.Windows.Forms.ListBox()
        Me.lblPower = New System.Windows.Forms.Label()
        Me.lblFrequency = New System.Windows.Forms.Label()
        Me.btnCloseComPort = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddCommasToLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateHTMLFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportTerminalFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertMarkerIntoLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogFileLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHTMLFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortDescriptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DontSaveGreenValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScientificNotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecimalNotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScientificAndDecimalNotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectSoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopTenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTopTenPowerLevelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisteredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.lstComPorts2 = New System.Windows.Forms.ListBox()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.tmrComPortTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkDownloadFromMeter = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOpenComPort
        '
        Me.btnOpenComPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenComPort.Location = New System.Drawing.Point(63, 55)
        Me.btnOpenComPort.Name = "btnOpenComPort"
        Me.btnOpenComPort.Size = New System.Drawing.Size(152, 32)
        Me.btnOpenComPort.TabIndex = 0
        Me.btnOpenComPort.Text = "Open COM port"
        Me.btnOpenComPort.UseVisualStyleBackColor = True
        '
        'lstComPorts
        '
        Me.lstComPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstComPorts.FormattingEnabled = True
        Me.lstComPorts.ItemHeight = 20
        Me.lstComPorts.Location = New System.Drawing.Point(269, 55)
        Me.lstComPorts.Name = "lstComPorts"
        Me.lstComPorts.Size = New System.Drawing.Size(131, 84)
        Me.lstComPorts.TabIndex = 1
        '
        'lstBaudRate
        '
        Me.lstBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBaudRate.FormattingEnabled = True
        Me.lstBaudRate.ItemHeight = 20
        Me.lstBaudRate.Location = New System.Drawing.Point(459, 55)
        Me.lstBaudRate.Name = "lstBaudRate"
        Me.lstBaudRate.Size = New System.Drawing.Size(131, 84)
        Me.lstBaudRate.TabIndex = 2
        '
        'lblPower
        '
        Me.lblPower.AutoSize = True
        Me.lblPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPower.Location = New System.Drawing.Point(74, 225)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(0, 108)
        Me.lblPower.TabIndex = 3
        '
        'lblFrequency
        '
        Me.lblFrequency.AutoSize = True
        Me.lblFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrequency.Location = New System.Drawing.Point(74, 368)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(0, 108)
        Me.lblFrequency.TabIndex = 4
        '
        'btnCloseComPort
        '
        Me.btnCloseComPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseComPort.Location = New System.Drawing.Point(63, 107)
        Me.btnCloseComPort.Name = "btnCloseComPort"
        Me.btnCloseComPort.Size = New System.Drawing.Size(152, 32)
        Me.btnCloseComPort.TabIndex = 5
        Me.btnCloseComPort.Text = "Close COM port"
        Me.btnCloseComPort.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.SoundToolStripMenuItem, Me.TopTenToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(653, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddCommasToLogFileToolStripMenuItem, Me.DeleteLogFileToolStripMenuItem, Me.GenerateHTMLFileToolStripMenuItem, Me.ImportTerminalFileToolStripMenuItem, Me.InsertMarkerIntoLogFileToolStripMenuItem, Me.LogFileLocationToolStripMenuItem, Me.ViewLogFileToolStripMenuItem, Me.ViewHTMLFileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'AddCommasToLogFileToolStripMenuItem
        '
        Me.AddCommasToLogFileToolStripMenuItem.Name = "AddCommasToLogFileToolStripMenuItem"
        Me.AddCommasToLogFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.AddCommasToLogFileToolStripMenuItem.Text = "Add Commas to Log File"
        '
        'DeleteLogFileToolStripMenuItem
        '
        Me.DeleteLogFileToolStripMenuItem.Name = "DeleteLogFileToolStripMenuItem"
        Me.DeleteLogFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.DeleteLogFileToolStripMenuItem.Text = "Delete Log File"
        '
        'GenerateHTMLFileToolStripMenuItem
        '
        Me.GenerateHTMLFileToolStripMenuItem.Name = "GenerateHTMLFileToolStripMenuItem"
        Me.GenerateHTMLFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.GenerateHTMLFileToolStripMenuItem.Text = "Generate HTML file"
        '
        'ImportTerminalFileToolStripMenuItem
        '
        Me.ImportTerminalFileToolStripMenuItem.Name = "ImportTerminalFileToolStripMenuItem"
        Me.ImportTerminalFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ImportTerminalFileToolStripMenuItem.Text = "Import Terminal File"
        '
        'InsertMarkerIntoLogFileToolStripMenuItem
        '
        Me.InsertMarkerIntoLogFileToolStripMenuItem.Name = "InsertMarkerIntoLogFileToolStripMenuItem"
        Me.InsertMarkerIntoLogFileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.InsertMarkerIntoLogFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.InsertMarkerIntoLogFileToolStripMenuItem.Text = "Insert Marker into Log File"
        '
        'LogFileLocationToolStripMenuItem
        '
        Me.LogFileLocationToolStripMenuItem.Name = "LogFileLocationToolStripMenuItem"
        Me.LogFileLocationToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.LogFileLocationToolStripMenuItem.Text = "Log File Location"
        '
        'ViewLogFileToolStripMenuItem
        '
        Me.ViewLogFileToolStripMenuItem.Name = "ViewLogFileToolStripMenuItem"
        Me.ViewLogFileToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ViewLogFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ViewLogFileToolStripMenuItem.Text = "View Log File"
        '
        'ViewHTMLFileToolStripMenuItem
        '
        Me.ViewHTMLFileToolStripMenuItem.Name = "ViewHTMLFileToolStripMenuItem"
        Me.ViewHTMLFileToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ViewHTMLFileToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ViewHTMLFileToolStripMenuItem.Text = "View HTML file"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortDescriptionsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "&Port"
        '
        'PortDescriptionsToolStripMenuItem
        '
        Me.PortDescriptionsToolStripMenuItem.Name = "PortDescriptionsToolStripMenuItem"
        Me.PortDescriptionsToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.PortDescriptionsToolStripMenuItem.Text = "View Port Descriptions"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorValuesToolStripMenuItem, Me.DontSaveGreenValuesToolStripMenuItem, Me.ScientificNotationToolStripMenuItem, Me.DecimalNotationToolStripMenuItem, Me.ScientificAndDecimalNotationToolStripMenuItem, Me.GPSToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "S&ettings"
        '
        'ColorValuesToolStripMenuItem
        '
        Me.ColorValuesToolStripMenuItem.Name = "ColorValuesToolStripMenuItem"
        Me.ColorValuesToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ColorValuesToolStripMenuItem.Text = "Color Values"
        '
        'DontSaveGreenValuesToolStripMenuItem
        '
        Me.DontSaveGreenValuesToolStripMenuItem.Name = "DontSaveGreenValuesToolStripMenuItem"
        Me.DontSaveGreenValuesToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.DontSaveGreenValuesToolStripMenuItem.Text = "Don't Save Green Values"
        '
        'ScientificNotationToolStripMenuItem
        '
        Me.ScientificNotationToolStripMenuItem.Name = "ScientificNotationToolStripMenuItem"
        Me.ScientificNotationToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ScientificNotationToolStripMenuItem.Text = "Scientific Notation"
        '
        'DecimalNotationToolStripMenuItem
        '
        Me.DecimalNotationToolStripMenuItem.Name = "DecimalNotationToolStripMenuItem"
        Me.DecimalNotationToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.DecimalNotationToolStripMenuItem.Text = "Decimal Notation"
        '
        'ScientificAndDecimalNotationToolStripMenuItem
        '
        Me.ScientificAndDecimalNotationToolStripMenuItem.Name = "ScientificAndDecimalNotationToolStripMenuItem"
        Me.ScientificAndDecimalNotationToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ScientificAndDecimalNotationToolStripMenuItem.Text = "Scientific and Decimal Notation"
        '
        'GPSToolStripMenuItem
        '
        Me.GPSToolStripMenuItem.Name = "GPSToolStripMenuItem"
        Me.GPSToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.GPSToolStripMenuItem.Text = "GPS"
        '
        'SoundToolStripMenuItem
        '
        Me.SoundToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectSoundToolStripMenuItem, Me.ConfigureToolStripMenuItem, Me.MuteToolStripMenuItem})
        Me.SoundToolStripMenuItem.Name = "SoundToolStripMenuItem"
        Me.SoundToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.SoundToolStripMenuItem.Text = "&Sound"
        '
        'SelectSoundToolStripMenuItem
        '
        Me.SelectSoundToolStripMenuItem.Name = "SelectSoundToolStripMenuItem"
        Me.SelectSoundToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SelectSoundToolStripMenuItem.Text = "Select"
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ConfigureToolStripMenuItem.Text = "Configure"
        '
        'MuteToolStripMenuItem
        '
        Me.MuteToolStripMenuItem.Name = "MuteToolStripMenuItem"
        Me.MuteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.MuteToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MuteToolStripMenuItem.Text = "Mute"
        '
        'TopTenToolStripMenuItem
        '
        Me.TopTenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowTopTenPowerLevelsToolStripMenuItem})
        Me.TopTenToolStripMenuItem.Name = "TopTenToolStripMenuItem"
        Me.TopTenToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.TopTenToolStripMenuItem.Text = "&Top Ten"
        '
        'ShowTopTenPowerLevelsToolStripMenuItem
        '
        Me.ShowTopTenPowerLevelsToolStripMenuItem.Name = "ShowTopTenPowerLevelsToolStripMenuItem"
        Me.ShowTopTenPowerLevelsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ShowTopTenPowerLevelsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ShowTopTenPowerLevelsToolStripMenuItem.Text = "Show Top Ten Power Levels"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.RegisteredToolStripMenuItem, Me.ViewHelpToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'RegisteredToolStripMenuItem
        '
        Me.RegisteredToolStripMenuItem.Name = "RegisteredToolStripMenuItem"
        Me.RegisteredToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.RegisteredToolStripMenuItem.Text = "Register / Buy Now"
        '
        'ViewHelpToolStripMenuItem
        '
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ViewHelpToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ViewHelpToolStripMenuItem.Text = "View Help"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'lstComPorts2
        '
        Me.lstComPorts2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstComPorts2.FormattingEnabled = True
        Me.lstComPorts2.ItemHeight = 20
        Me.lstComPorts2.Location = New System.Drawing.Point(269, 145)
        Me.lstComPorts2.Name = "lstComPorts2"
        Me.lstComPorts2.Size = New System.Drawing.Size(131, 84)
        Me.lstComPorts2.TabIndex = 7
        Me.lstComPorts2.Visible = False
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(228, 333)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(218, 20)
        Me.lblTimeout.TabIndex = 8
        Me.lblTimeout.Text = "COM port timeout is 1 minute."
        Me.lblTimeout.Visible = False
        '
        'tmrComPortTimeout
        '
        Me.tmrComPortTimeout.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'chkDownloadFromMeter
        '
        Me.chkDownloadFromMeter.AutoSize = True
        Me.chkDownloadFromMeter.Location = New System.Drawing.Point(506, 538)
        Me.chkDownloadFromMeter.Name = "chkDownloadFromMeter"
        Me.chkDownloadFromMeter.Size = New System.Drawing.Size(126, 17)
        Me.chkDownloadFromMeter.TabIndex = 9
        Me.chkDownloadFromMeter.Text = "Download from meter"
        Me.ToolTip1.SetToolTip(Me.chkDownloadFromMeter, "Only use with ""Send data"" option on meter.")
        Me.chkDownloadFromMeter.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 567)
        Me.Controls.Add(Me.chkDownloadFromMeter)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.lstComPorts2)
        Me.Controls.Add(Me.btnCloseComPort)
        Me.Controls.Add(Me.lblFrequency)
        Me.Controls.Add(Me.lblPower)
        Me.Controls.Add(Me.lstBaudRate)
        Me.Controls.Add(Me.lstComPorts)
        Me.Controls.Add(Me.btnOpenComPort)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meter Info"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOpenComPort As System.Windows.Forms.Button
    Friend WithEvents lstComPorts As System.Windows.Forms.ListBox
    Friend WithEvents lstBaudRate As System.Windows.Forms.ListBox
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblFrequency As System.Windows.Forms.Label
    Friend WithEvents btnCloseComPort As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectSoundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LogFileLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisteredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScientificNotationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecimalNotationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScientificAndDecimalNotationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DontSaveGreenValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddCommasToLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents InsertMarkerIntoLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstComPorts2 As System.Windows.Forms.ListBox
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents tmrComPortTimeout As System.Windows.Forms.Timer
    Friend WithEvents DeleteLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateHTMLFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportTerminalFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkDownloadFromMeter As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ViewHTMLFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopTenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowTopTenPowerLevelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortDescriptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
