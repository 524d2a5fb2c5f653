<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class config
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radiotunnel = New System.Windows.Forms.RadioButton()
        Me.radiowifi = New System.Windows.Forms.RadioButton()
        Me.chkupdates = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radiotunnel)
        Me.GroupBox1.Controls.Add(Me.radiowifi)
        Me.GroupBox1.Controls.Add(Me.chkupdates)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 98)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Suite"
        '
        'radiotunnel
        '
        Me.radiotunnel.AutoSize = True
        Me.radiotunnel.Location = New System.Drawing.Point(13, 21)
        Me.radiotunnel.Name = "radiotunnel"
        Me.radiotunnel.Size = New System.Drawing.Size(80, 17)
        Me.radiotunnel.TabIndex = 0
        Me.radiotunnel.TabStop = True
        Me.radiotunnel.Text = "Use Tunnel"
        Me.radiotunnel.UseVisualStyleBackColor = True
        '
        'radiowifi
        '
        Me.radiowifi.AutoSize = True
        Me.radiowifi.Location = New System.Drawing.Point(13, 44)
        Me.radiowifi.Name = "radiowifi"
        Me.radiowifi.Size = New System.Drawing.Size(68, 17)
        Me.radiowifi.TabIndex = 1
        Me.radiowifi.TabStop = True
        Me.radiowifi.Text = "Use WiFi"
        Me.radiowifi.UseVisualStyleBackColor = True
        '
        'chkupdates
        '
        Me.chkupdates.AutoSize = True
        Me.chkupdates.Location = New System.Drawing.Point(13, 70)
        Me.chkupdates.Name = "chkupdates"
        Me.chkupdates.Size = New System.Drawing.Size(163, 17)
        Me.chkupdates.TabIndex = 2
        Me.chkupdates.Text = "Check for updates at start"
        Me.chkupdates.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 116)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 20)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(169, 116)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 20)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 146)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suite Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radiotunnel As System.Windows.Forms.RadioButton
    Friend WithEvents radiowifi As System.Windows.Forms.RadioButton
    Friend WithEvents chkupdates As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
