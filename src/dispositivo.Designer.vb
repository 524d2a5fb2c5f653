<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dispositivo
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dispositivo))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.size4 = New System.Windows.Forms.RadioButton()
        Me.size2 = New System.Windows.Forms.RadioButton()
        Me.size1 = New System.Windows.Forms.RadioButton()
        Me.size3 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.firm8 = New System.Windows.Forms.RadioButton()
        Me.firm7 = New System.Windows.Forms.RadioButton()
        Me.firm6 = New System.Windows.Forms.RadioButton()
        Me.firm5 = New System.Windows.Forms.RadioButton()
        Me.firm4 = New System.Windows.Forms.RadioButton()
        Me.firm2 = New System.Windows.Forms.RadioButton()
        Me.firm1 = New System.Windows.Forms.RadioButton()
        Me.firm3 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.iphone3 = New System.Windows.Forms.RadioButton()
        Me.iphone2 = New System.Windows.Forms.RadioButton()
        Me.ipod = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtpass = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtport = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.wifiip = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tunnelip = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 242)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Device"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.size4)
        Me.Panel3.Controls.Add(Me.size2)
        Me.Panel3.Controls.Add(Me.size1)
        Me.Panel3.Controls.Add(Me.size3)
        Me.Panel3.Location = New System.Drawing.Point(74, 181)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(231, 51)
        Me.Panel3.TabIndex = 11
        '
        'size4
        '
        Me.size4.AutoSize = True
        Me.size4.Location = New System.Drawing.Point(68, 26)
        Me.size4.Name = "size4"
        Me.size4.Size = New System.Drawing.Size(55, 17)
        Me.size4.TabIndex = 6
        Me.size4.TabStop = True
        Me.size4.Text = "32 GB"
        Me.size4.UseVisualStyleBackColor = True
        '
        'size2
        '
        Me.size2.AutoSize = True
        Me.size2.Location = New System.Drawing.Point(13, 26)
        Me.size2.Name = "size2"
        Me.size2.Size = New System.Drawing.Size(49, 17)
        Me.size2.TabIndex = 4
        Me.size2.TabStop = True
        Me.size2.Text = "8 GB"
        Me.size2.UseVisualStyleBackColor = True
        '
        'size1
        '
        Me.size1.AutoSize = True
        Me.size1.Location = New System.Drawing.Point(13, 3)
        Me.size1.Name = "size1"
        Me.size1.Size = New System.Drawing.Size(49, 17)
        Me.size1.TabIndex = 3
        Me.size1.TabStop = True
        Me.size1.Text = "4 GB"
        Me.size1.UseVisualStyleBackColor = True
        '
        'size3
        '
        Me.size3.AutoSize = True
        Me.size3.Location = New System.Drawing.Point(68, 3)
        Me.size3.Name = "size3"
        Me.size3.Size = New System.Drawing.Size(55, 17)
        Me.size3.TabIndex = 5
        Me.size3.TabStop = True
        Me.size3.Text = "16 GB"
        Me.size3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Size:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.firm8)
        Me.Panel2.Controls.Add(Me.firm7)
        Me.Panel2.Controls.Add(Me.firm6)
        Me.Panel2.Controls.Add(Me.firm5)
        Me.Panel2.Controls.Add(Me.firm4)
        Me.Panel2.Controls.Add(Me.firm2)
        Me.Panel2.Controls.Add(Me.firm1)
        Me.Panel2.Controls.Add(Me.firm3)
        Me.Panel2.Location = New System.Drawing.Point(74, 126)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(231, 51)
        Me.Panel2.TabIndex = 9
        '
        'firm8
        '
        Me.firm8.AutoSize = True
        Me.firm8.Location = New System.Drawing.Point(178, 26)
        Me.firm8.Name = "firm8"
        Me.firm8.Size = New System.Drawing.Size(49, 17)
        Me.firm8.TabIndex = 10
        Me.firm8.TabStop = True
        Me.firm8.Text = "2.0.2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.firm8.UseVisualStyleBackColor = True
        '
        'firm7
        '
        Me.firm7.AutoSize = True
        Me.firm7.Location = New System.Drawing.Point(178, 3)
        Me.firm7.Name = "firm7"
        Me.firm7.Size = New System.Drawing.Size(49, 17)
        Me.firm7.TabIndex = 9
        Me.firm7.TabStop = True
        Me.firm7.Text = "2.0.1"
        Me.firm7.UseVisualStyleBackColor = True
        '
        'firm6
        '
        Me.firm6.AutoSize = True
        Me.firm6.Location = New System.Drawing.Point(123, 26)
        Me.firm6.Name = "firm6"
        Me.firm6.Size = New System.Drawing.Size(40, 17)
        Me.firm6.TabIndex = 8
        Me.firm6.TabStop = True
        Me.firm6.Text = "2.0"
        Me.firm6.UseVisualStyleBackColor = True
        '
        'firm5
        '
        Me.firm5.AutoSize = True
        Me.firm5.Location = New System.Drawing.Point(123, 3)
        Me.firm5.Name = "firm5"
        Me.firm5.Size = New System.Drawing.Size(49, 17)
        Me.firm5.TabIndex = 7
        Me.firm5.TabStop = True
        Me.firm5.Text = "1.1.5"
        Me.firm5.UseVisualStyleBackColor = True
        '
        'firm4
        '
        Me.firm4.AutoSize = True
        Me.firm4.Location = New System.Drawing.Point(68, 26)
        Me.firm4.Name = "firm4"
        Me.firm4.Size = New System.Drawing.Size(49, 17)
        Me.firm4.TabIndex = 6
        Me.firm4.TabStop = True
        Me.firm4.Text = "1.1.4"
        Me.firm4.UseVisualStyleBackColor = True
        '
        'firm2
        '
        Me.firm2.AutoSize = True
        Me.firm2.Location = New System.Drawing.Point(13, 26)
        Me.firm2.Name = "firm2"
        Me.firm2.Size = New System.Drawing.Size(49, 17)
        Me.firm2.TabIndex = 4
        Me.firm2.TabStop = True
        Me.firm2.Text = "1.1.2"
        Me.firm2.UseVisualStyleBackColor = True
        '
        'firm1
        '
        Me.firm1.AutoSize = True
        Me.firm1.Location = New System.Drawing.Point(13, 3)
        Me.firm1.Name = "firm1"
        Me.firm1.Size = New System.Drawing.Size(49, 17)
        Me.firm1.TabIndex = 3
        Me.firm1.TabStop = True
        Me.firm1.Text = "1.1.1"
        Me.firm1.UseVisualStyleBackColor = True
        '
        'firm3
        '
        Me.firm3.AutoSize = True
        Me.firm3.Location = New System.Drawing.Point(68, 3)
        Me.firm3.Name = "firm3"
        Me.firm3.Size = New System.Drawing.Size(49, 17)
        Me.firm3.TabIndex = 5
        Me.firm3.TabStop = True
        Me.firm3.Text = "1.1.3"
        Me.firm3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.iphone3)
        Me.Panel1.Controls.Add(Me.iphone2)
        Me.Panel1.Controls.Add(Me.ipod)
        Me.Panel1.Location = New System.Drawing.Point(74, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 69)
        Me.Panel1.TabIndex = 8
        '
        'iphone3
        '
        Me.iphone3.AutoSize = True
        Me.iphone3.Location = New System.Drawing.Point(13, 26)
        Me.iphone3.Name = "iphone3"
        Me.iphone3.Size = New System.Drawing.Size(75, 17)
        Me.iphone3.TabIndex = 4
        Me.iphone3.TabStop = True
        Me.iphone3.Text = "iPhone 3G"
        Me.iphone3.UseVisualStyleBackColor = True
        '
        'iphone2
        '
        Me.iphone2.AutoSize = True
        Me.iphone2.Location = New System.Drawing.Point(13, 3)
        Me.iphone2.Name = "iphone2"
        Me.iphone2.Size = New System.Drawing.Size(75, 17)
        Me.iphone2.TabIndex = 3
        Me.iphone2.TabStop = True
        Me.iphone2.Text = "iPhone 2G"
        Me.iphone2.UseVisualStyleBackColor = True
        '
        'ipod
        '
        Me.ipod.AutoSize = True
        Me.ipod.Location = New System.Drawing.Point(13, 49)
        Me.ipod.Name = "ipod"
        Me.ipod.Size = New System.Drawing.Size(80, 17)
        Me.ipod.TabIndex = 5
        Me.ipod.TabStop = True
        Me.ipod.Text = "iPod Touch"
        Me.ipod.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Firmware:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Model:"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(87, 25)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(218, 20)
        Me.txtname.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Device Name:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtpass)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtport)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.wifiip)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tunnelip)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox2.Location = New System.Drawing.Point(11, 267)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(312, 148)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Network"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(184, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "(default: alpine)"
        '
        'txtpass
        '
        Me.txtpass.Location = New System.Drawing.Point(88, 122)
        Me.txtpass.Name = "txtpass"
        Me.txtpass.Size = New System.Drawing.Size(90, 20)
        Me.txtpass.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Root Password:"
        '
        'txtport
        '
        Me.txtport.Enabled = False
        Me.txtport.Location = New System.Drawing.Point(88, 90)
        Me.txtport.Name = "txtport"
        Me.txtport.Size = New System.Drawing.Size(90, 20)
        Me.txtport.TabIndex = 17
        Me.txtport.Text = "22"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Port:"
        '
        'wifiip
        '
        Me.wifiip.Location = New System.Drawing.Point(88, 57)
        Me.wifiip.Name = "wifiip"
        Me.wifiip.Size = New System.Drawing.Size(90, 20)
        Me.wifiip.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "WiFi IP:"
        '
        'tunnelip
        '
        Me.tunnelip.Enabled = False
        Me.tunnelip.Location = New System.Drawing.Point(88, 25)
        Me.tunnelip.Name = "tunnelip"
        Me.tunnelip.Size = New System.Drawing.Size(90, 20)
        Me.tunnelip.TabIndex = 13
        Me.tunnelip.Text = "127.0.0.1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tunnel IP:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(168, 421)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 20)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(249, 421)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 20)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dispositivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(335, 450)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dispositivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Device Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ipod As System.Windows.Forms.RadioButton
    Friend WithEvents iphone3 As System.Windows.Forms.RadioButton
    Friend WithEvents iphone2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents firm5 As System.Windows.Forms.RadioButton
    Friend WithEvents firm4 As System.Windows.Forms.RadioButton
    Friend WithEvents firm2 As System.Windows.Forms.RadioButton
    Friend WithEvents firm1 As System.Windows.Forms.RadioButton
    Friend WithEvents firm3 As System.Windows.Forms.RadioButton
    Friend WithEvents firm8 As System.Windows.Forms.RadioButton
    Friend WithEvents firm7 As System.Windows.Forms.RadioButton
    Friend WithEvents firm6 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents size4 As System.Windows.Forms.RadioButton
    Friend WithEvents size2 As System.Windows.Forms.RadioButton
    Friend WithEvents size1 As System.Windows.Forms.RadioButton
    Friend WithEvents size3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tunnelip As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtport As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents wifiip As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtpass As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
