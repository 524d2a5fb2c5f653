<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class suite
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(suite))
        Me.imgdevice = New System.Windows.Forms.PictureBox()
        Me.lblinfo = New System.Windows.Forms.Label()
        Me.lblversion = New System.Windows.Forms.Label()
        Me.imgimpostazioni = New System.Windows.Forms.PictureBox()
        Me.imgaggiorna = New System.Windows.Forms.PictureBox()
        Me.imgitunnel = New System.Windows.Forms.PictureBox()
        Me.imgputty = New System.Windows.Forms.PictureBox()
        Me.imgplink = New System.Windows.Forms.PictureBox()
        Me.imgwinscp = New System.Windows.Forms.PictureBox()
        Me.imgdispositivo = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmddisp1 = New System.Windows.Forms.Button()
        Me.cmddisp2 = New System.Windows.Forms.Button()
        Me.cmddisp3 = New System.Windows.Forms.Button()
        Me.radiowifi = New System.Windows.Forms.RadioButton()
        Me.radiotunnel = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.infoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.itunnelstatus = New System.Windows.Forms.Label()
        Me.iconnectstatus = New System.Windows.Forms.Label()
        Me.timer = New System.Windows.Forms.Timer(Me.components)
        Me.notify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.notifymenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Device1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Device2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Device3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITunnelLaunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowSuiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitSuiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgtray = New System.Windows.Forms.PictureBox()
        Me.killitunnel = New System.Windows.Forms.PictureBox()
        Me.killiconnect = New System.Windows.Forms.PictureBox()
        Me.networkicon = New System.Windows.Forms.NotifyIcon(Me.components)
        CType(Me.imgdevice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgimpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgaggiorna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgitunnel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgputty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgplink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgwinscp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgdispositivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.notifymenu.SuspendLayout()
        CType(Me.imgtray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.killitunnel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.killiconnect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgdevice
        '
        Me.imgdevice.BackColor = System.Drawing.Color.Transparent
        Me.imgdevice.Location = New System.Drawing.Point(46, 91)
        Me.imgdevice.Name = "imgdevice"
        Me.imgdevice.Size = New System.Drawing.Size(223, 330)
        Me.imgdevice.TabIndex = 0
        Me.imgdevice.TabStop = False
        '
        'lblinfo
        '
        Me.lblinfo.AutoSize = True
        Me.lblinfo.BackColor = System.Drawing.Color.Transparent
        Me.lblinfo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblinfo.Location = New System.Drawing.Point(290, 99)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(117, 13)
        Me.lblinfo.TabIndex = 1
        Me.lblinfo.Text = "Device not recognized!"
        '
        'lblversion
        '
        Me.lblversion.AutoSize = True
        Me.lblversion.BackColor = System.Drawing.Color.Transparent
        Me.lblversion.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblversion.Location = New System.Drawing.Point(18, 458)
        Me.lblversion.Name = "lblversion"
        Me.lblversion.Size = New System.Drawing.Size(147, 13)
        Me.lblversion.TabIndex = 2
        Me.lblversion.Text = "iPhone Tunnel Suite Version: "
        '
        'imgimpostazioni
        '
        Me.imgimpostazioni.BackColor = System.Drawing.Color.Transparent
        Me.imgimpostazioni.Image = CType(resources.GetObject("imgimpostazioni.Image"), System.Drawing.Image)
        Me.imgimpostazioni.Location = New System.Drawing.Point(289, 368)
        Me.imgimpostazioni.Name = "imgimpostazioni"
        Me.imgimpostazioni.Size = New System.Drawing.Size(150, 50)
        Me.imgimpostazioni.TabIndex = 4
        Me.imgimpostazioni.TabStop = False
        '
        'imgaggiorna
        '
        Me.imgaggiorna.BackColor = System.Drawing.Color.Transparent
        Me.imgaggiorna.Image = CType(resources.GetObject("imgaggiorna.Image"), System.Drawing.Image)
        Me.imgaggiorna.Location = New System.Drawing.Point(438, 368)
        Me.imgaggiorna.Name = "imgaggiorna"
        Me.imgaggiorna.Size = New System.Drawing.Size(150, 50)
        Me.imgaggiorna.TabIndex = 5
        Me.imgaggiorna.TabStop = False
        '
        'imgitunnel
        '
        Me.imgitunnel.BackColor = System.Drawing.Color.Transparent
        Me.imgitunnel.Image = CType(resources.GetObject("imgitunnel.Image"), System.Drawing.Image)
        Me.imgitunnel.Location = New System.Drawing.Point(289, 140)
        Me.imgitunnel.Name = "imgitunnel"
        Me.imgitunnel.Size = New System.Drawing.Size(150, 50)
        Me.imgitunnel.TabIndex = 6
        Me.imgitunnel.TabStop = False
        Me.infoToolTip.SetToolTip(Me.imgitunnel, "iTunnel allows you to create a Tunnel between your computer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and" & _
                " your device, so that you can connect using SSH only with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the USB cable. This sounds good!")
        '
        'imgputty
        '
        Me.imgputty.BackColor = System.Drawing.Color.Transparent
        Me.imgputty.Image = CType(resources.GetObject("imgputty.Image"), System.Drawing.Image)
        Me.imgputty.Location = New System.Drawing.Point(289, 208)
        Me.imgputty.Name = "imgputty"
        Me.imgputty.Size = New System.Drawing.Size(150, 50)
        Me.imgputty.TabIndex = 7
        Me.imgputty.TabStop = False
        Me.infoToolTip.SetToolTip(Me.imgputty, "Use the Terminal to command your device trough command-line.")
        '
        'imgplink
        '
        Me.imgplink.BackColor = System.Drawing.Color.Transparent
        Me.imgplink.Image = CType(resources.GetObject("imgplink.Image"), System.Drawing.Image)
        Me.imgplink.Location = New System.Drawing.Point(289, 257)
        Me.imgplink.Name = "imgplink"
        Me.imgplink.Size = New System.Drawing.Size(150, 50)
        Me.imgplink.TabIndex = 8
        Me.imgplink.TabStop = False
        Me.infoToolTip.SetToolTip(Me.imgplink, "iConnect allows you to tether you device connection (WiFi or Edge/3G)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "trough the iTunnel or simply troug" & _
                "h the WiFi connection. This is very useful.")
        '
        'imgwinscp
        '
        Me.imgwinscp.BackColor = System.Drawing.Color.Transparent
        Me.imgwinscp.Image = CType(resources.GetObject("imgwinscp.Image"), System.Drawing.Image)
        Me.imgwinscp.Location = New System.Drawing.Point(438, 208)
        Me.imgwinscp.Name = "imgwinscp"
        Me.imgwinscp.Size = New System.Drawing.Size(150, 50)
        Me.imgwinscp.TabIndex = 9
        Me.imgwinscp.TabStop = False
        Me.infoToolTip.SetToolTip(Me.imgwinscp, "FileBrowser allows you to Browse all your device folders.")
        '
        'imgdispositivo
        '
        Me.imgdispositivo.BackColor = System.Drawing.Color.Transparent
        Me.imgdispositivo.Image = CType(resources.GetObject("imgdispositivo.Image"), System.Drawing.Image)
        Me.imgdispositivo.Location = New System.Drawing.Point(438, 140)
        Me.imgdispositivo.Name = "imgdispositivo"
        Me.imgdispositivo.Size = New System.Drawing.Size(150, 50)
        Me.imgdispositivo.TabIndex = 10
        Me.imgdispositivo.TabStop = False
        Me.infoToolTip.SetToolTip(Me.imgdispositivo, "Use this button to setup the actual device.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(290, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Device:"
        '
        'cmddisp1
        '
        Me.cmddisp1.Location = New System.Drawing.Point(347, 117)
        Me.cmddisp1.Name = "cmddisp1"
        Me.cmddisp1.Size = New System.Drawing.Size(75, 20)
        Me.cmddisp1.TabIndex = 14
        Me.cmddisp1.Tag = ""
        Me.cmddisp1.Text = "Dispositivi"
        Me.cmddisp1.UseVisualStyleBackColor = True
        '
        'cmddisp2
        '
        Me.cmddisp2.Location = New System.Drawing.Point(428, 117)
        Me.cmddisp2.Name = "cmddisp2"
        Me.cmddisp2.Size = New System.Drawing.Size(75, 20)
        Me.cmddisp2.TabIndex = 15
        Me.cmddisp2.Tag = ""
        Me.cmddisp2.Text = "Dispositivi"
        Me.cmddisp2.UseVisualStyleBackColor = True
        '
        'cmddisp3
        '
        Me.cmddisp3.Location = New System.Drawing.Point(509, 117)
        Me.cmddisp3.Name = "cmddisp3"
        Me.cmddisp3.Size = New System.Drawing.Size(75, 20)
        Me.cmddisp3.TabIndex = 16
        Me.cmddisp3.Tag = ""
        Me.cmddisp3.Text = "Dispositivi"
        Me.cmddisp3.UseVisualStyleBackColor = True
        '
        'radiowifi
        '
        Me.radiowifi.AutoSize = True
        Me.radiowifi.BackColor = System.Drawing.Color.Transparent
        Me.radiowifi.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.radiowifi.Location = New System.Drawing.Point(445, 264)
        Me.radiowifi.Name = "radiowifi"
        Me.radiowifi.Size = New System.Drawing.Size(68, 17)
        Me.radiowifi.TabIndex = 17
        Me.radiowifi.Text = "Use WiFi"
        Me.radiowifi.UseVisualStyleBackColor = False
        '
        'radiotunnel
        '
        Me.radiotunnel.AutoSize = True
        Me.radiotunnel.BackColor = System.Drawing.Color.Transparent
        Me.radiotunnel.Checked = True
        Me.radiotunnel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.radiotunnel.Location = New System.Drawing.Point(445, 281)
        Me.radiotunnel.Name = "radiotunnel"
        Me.radiotunnel.Size = New System.Drawing.Size(80, 17)
        Me.radiotunnel.TabIndex = 18
        Me.radiotunnel.TabStop = True
        Me.radiotunnel.Text = "Use Tunnel"
        Me.radiotunnel.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(475, 458)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "http://www.lorvarel.net/"
        '
        'infoToolTip
        '
        Me.infoToolTip.AutomaticDelay = 2000
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(309, 313)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "iTunnel Status:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(309, 331)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "iConnect Status:"
        '
        'itunnelstatus
        '
        Me.itunnelstatus.AutoSize = True
        Me.itunnelstatus.BackColor = System.Drawing.Color.Transparent
        Me.itunnelstatus.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.itunnelstatus.Location = New System.Drawing.Point(393, 313)
        Me.itunnelstatus.Name = "itunnelstatus"
        Me.itunnelstatus.Size = New System.Drawing.Size(37, 13)
        Me.itunnelstatus.TabIndex = 22
        Me.itunnelstatus.Text = "Status"
        '
        'iconnectstatus
        '
        Me.iconnectstatus.AutoSize = True
        Me.iconnectstatus.BackColor = System.Drawing.Color.Transparent
        Me.iconnectstatus.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.iconnectstatus.Location = New System.Drawing.Point(393, 331)
        Me.iconnectstatus.Name = "iconnectstatus"
        Me.iconnectstatus.Size = New System.Drawing.Size(37, 13)
        Me.iconnectstatus.TabIndex = 23
        Me.iconnectstatus.Text = "Status"
        '
        'notify
        '
        Me.notify.ContextMenuStrip = Me.notifymenu
        Me.notify.Icon = CType(resources.GetObject("notify.Icon"), System.Drawing.Icon)
        Me.notify.Text = "iPhone Tunnel Suite"
        Me.notify.Visible = True
        '
        'notifymenu
        '
        Me.notifymenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeviceToolStripMenuItem, Me.ApplicationsToolStripMenuItem, Me.ToolStripMenuItem1, Me.ShowSuiteToolStripMenuItem, Me.ExitSuiteToolStripMenuItem})
        Me.notifymenu.Name = "notifymenu"
        Me.notifymenu.Size = New System.Drawing.Size(143, 114)
        '
        'DeviceToolStripMenuItem
        '
        Me.DeviceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ITunnelLaunchToolStripMenuItem, Me.SettingsToolStripMenuItem})
        Me.DeviceToolStripMenuItem.Name = "DeviceToolStripMenuItem"
        Me.DeviceToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DeviceToolStripMenuItem.Text = "Device"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Device1ToolStripMenuItem, Me.Device2ToolStripMenuItem, Me.Device3ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem2.Text = "Select Device"
        '
        'Device1ToolStripMenuItem
        '
        Me.Device1ToolStripMenuItem.Name = "Device1ToolStripMenuItem"
        Me.Device1ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Device1ToolStripMenuItem.Text = "Device 1"
        '
        'Device2ToolStripMenuItem
        '
        Me.Device2ToolStripMenuItem.Name = "Device2ToolStripMenuItem"
        Me.Device2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Device2ToolStripMenuItem.Text = "Device 2"
        '
        'Device3ToolStripMenuItem
        '
        Me.Device3ToolStripMenuItem.Name = "Device3ToolStripMenuItem"
        Me.Device3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Device3ToolStripMenuItem.Text = "Device 3"
        '
        'ITunnelLaunchToolStripMenuItem
        '
        Me.ITunnelLaunchToolStripMenuItem.Name = "ITunnelLaunchToolStripMenuItem"
        Me.ITunnelLaunchToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ITunnelLaunchToolStripMenuItem.Text = "iTunnel"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ApplicationsToolStripMenuItem
        '
        Me.ApplicationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TerminalToolStripMenuItem, Me.FileBrowserToolStripMenuItem})
        Me.ApplicationsToolStripMenuItem.Name = "ApplicationsToolStripMenuItem"
        Me.ApplicationsToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ApplicationsToolStripMenuItem.Text = "Applications"
        '
        'TerminalToolStripMenuItem
        '
        Me.TerminalToolStripMenuItem.Name = "TerminalToolStripMenuItem"
        Me.TerminalToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.TerminalToolStripMenuItem.Text = "Terminal"
        '
        'FileBrowserToolStripMenuItem
        '
        Me.FileBrowserToolStripMenuItem.Name = "FileBrowserToolStripMenuItem"
        Me.FileBrowserToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.FileBrowserToolStripMenuItem.Text = "File Browser"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IConnectToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem1.Text = "Tethering"
        '
        'IConnectToolStripMenuItem
        '
        Me.IConnectToolStripMenuItem.Name = "IConnectToolStripMenuItem"
        Me.IConnectToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.IConnectToolStripMenuItem.Text = "iConnect"
        '
        'ShowSuiteToolStripMenuItem
        '
        Me.ShowSuiteToolStripMenuItem.Name = "ShowSuiteToolStripMenuItem"
        Me.ShowSuiteToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ShowSuiteToolStripMenuItem.Text = "Show Suite"
        '
        'ExitSuiteToolStripMenuItem
        '
        Me.ExitSuiteToolStripMenuItem.Name = "ExitSuiteToolStripMenuItem"
        Me.ExitSuiteToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ExitSuiteToolStripMenuItem.Text = "Exit Suite"
        '
        'imgtray
        '
        Me.imgtray.BackColor = System.Drawing.Color.Transparent
        Me.imgtray.Image = CType(resources.GetObject("imgtray.Image"), System.Drawing.Image)
        Me.imgtray.InitialImage = CType(resources.GetObject("imgtray.InitialImage"), System.Drawing.Image)
        Me.imgtray.Location = New System.Drawing.Point(517, 0)
        Me.imgtray.Name = "imgtray"
        Me.imgtray.Size = New System.Drawing.Size(120, 30)
        Me.imgtray.TabIndex = 24
        Me.imgtray.TabStop = False
        '
        'killitunnel
        '
        Me.killitunnel.BackColor = System.Drawing.Color.Transparent
        Me.killitunnel.Image = CType(resources.GetObject("killitunnel.Image"), System.Drawing.Image)
        Me.killitunnel.Location = New System.Drawing.Point(293, 312)
        Me.killitunnel.Name = "killitunnel"
        Me.killitunnel.Size = New System.Drawing.Size(16, 16)
        Me.killitunnel.TabIndex = 25
        Me.killitunnel.TabStop = False
        '
        'killiconnect
        '
        Me.killiconnect.BackColor = System.Drawing.Color.Transparent
        Me.killiconnect.Image = CType(resources.GetObject("killiconnect.Image"), System.Drawing.Image)
        Me.killiconnect.Location = New System.Drawing.Point(293, 330)
        Me.killiconnect.Name = "killiconnect"
        Me.killiconnect.Size = New System.Drawing.Size(16, 16)
        Me.killiconnect.TabIndex = 26
        Me.killiconnect.TabStop = False
        '
        'networkicon
        '
        Me.networkicon.Icon = CType(resources.GetObject("networkicon.Icon"), System.Drawing.Icon)
        Me.networkicon.Text = "iTunnel: Stopped!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iConnect: Stopped!"
        Me.networkicon.Visible = True
        '
        'suite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(638, 480)
        Me.Controls.Add(Me.killiconnect)
        Me.Controls.Add(Me.killitunnel)
        Me.Controls.Add(Me.iconnectstatus)
        Me.Controls.Add(Me.imgtray)
        Me.Controls.Add(Me.itunnelstatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.radiotunnel)
        Me.Controls.Add(Me.radiowifi)
        Me.Controls.Add(Me.cmddisp3)
        Me.Controls.Add(Me.cmddisp2)
        Me.Controls.Add(Me.imgdispositivo)
        Me.Controls.Add(Me.cmddisp1)
        Me.Controls.Add(Me.imgwinscp)
        Me.Controls.Add(Me.imgplink)
        Me.Controls.Add(Me.imgputty)
        Me.Controls.Add(Me.imgitunnel)
        Me.Controls.Add(Me.imgaggiorna)
        Me.Controls.Add(Me.imgimpostazioni)
        Me.Controls.Add(Me.lblversion)
        Me.Controls.Add(Me.lblinfo)
        Me.Controls.Add(Me.imgdevice)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "suite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "iPhone Tunnel Suite"
        Me.infoToolTip.SetToolTip(Me, "iTunnel")
        CType(Me.imgdevice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgimpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgaggiorna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgitunnel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgputty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgplink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgwinscp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgdispositivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.notifymenu.ResumeLayout(False)
        CType(Me.imgtray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.killitunnel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.killiconnect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgdevice As System.Windows.Forms.PictureBox
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents lblversion As System.Windows.Forms.Label
    Friend WithEvents imgimpostazioni As System.Windows.Forms.PictureBox
    Friend WithEvents imgaggiorna As System.Windows.Forms.PictureBox
    Friend WithEvents imgitunnel As System.Windows.Forms.PictureBox
    Friend WithEvents imgputty As System.Windows.Forms.PictureBox
    Friend WithEvents imgplink As System.Windows.Forms.PictureBox
    Friend WithEvents imgwinscp As System.Windows.Forms.PictureBox
    Friend WithEvents imgdispositivo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmddisp1 As System.Windows.Forms.Button
    Friend WithEvents cmddisp2 As System.Windows.Forms.Button
    Friend WithEvents cmddisp3 As System.Windows.Forms.Button
    Friend WithEvents radiowifi As System.Windows.Forms.RadioButton
    Friend WithEvents radiotunnel As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents infoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents itunnelstatus As System.Windows.Forms.Label
    Friend WithEvents iconnectstatus As System.Windows.Forms.Label
    Friend WithEvents timer As System.Windows.Forms.Timer
    Friend WithEvents notify As System.Windows.Forms.NotifyIcon
    Friend WithEvents notifymenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeviceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowSuiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitSuiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgtray As System.Windows.Forms.PictureBox
    Friend WithEvents ITunnelLaunchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Device1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Device2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Device3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents killitunnel As System.Windows.Forms.PictureBox
    Friend WithEvents killiconnect As System.Windows.Forms.PictureBox
    Friend WithEvents networkicon As System.Windows.Forms.NotifyIcon

End Class
