Namespace Sample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSetIP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bkClose = New System.Windows.Forms.Button
        Me.bkSet2 = New System.Windows.Forms.Button
        Me.edDNS = New System.Windows.Forms.TextBox
        Me.label1 = New System.Windows.Forms.Label
        Me.bkSet1 = New System.Windows.Forms.Button
        Me.edGate = New System.Windows.Forms.TextBox
        Me.edMask = New System.Windows.Forms.TextBox
        Me.edIP = New System.Windows.Forms.TextBox
        Me.cbDHCP = New System.Windows.Forms.CheckBox
        Me.label17 = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'bkClose
        '
        Me.bkClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bkClose.Location = New System.Drawing.Point(167, 162)
        Me.bkClose.Name = "bkClose"
        Me.bkClose.Size = New System.Drawing.Size(75, 23)
        Me.bkClose.TabIndex = 44
        Me.bkClose.Text = "Close"
        Me.bkClose.UseVisualStyleBackColor = True
        '
        'bkSet2
        '
        Me.bkSet2.Location = New System.Drawing.Point(346, 134)
        Me.bkSet2.Name = "bkSet2"
        Me.bkSet2.Size = New System.Drawing.Size(75, 23)
        Me.bkSet2.TabIndex = 43
        Me.bkSet2.Text = "Set"
        Me.bkSet2.UseVisualStyleBackColor = True
        '
        'edDNS
        '
        Me.edDNS.Location = New System.Drawing.Point(102, 136)
        Me.edDNS.Name = "edDNS"
        Me.edDNS.Size = New System.Drawing.Size(233, 20)
        Me.edDNS.TabIndex = 42
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(11, 139)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(33, 13)
        Me.label1.TabIndex = 41
        Me.label1.Text = "DNS:"
        '
        'bkSet1
        '
        Me.bkSet1.Location = New System.Drawing.Point(346, 88)
        Me.bkSet1.Name = "bkSet1"
        Me.bkSet1.Size = New System.Drawing.Size(75, 23)
        Me.bkSet1.TabIndex = 40
        Me.bkSet1.Text = "Set"
        Me.bkSet1.UseVisualStyleBackColor = True
        '
        'edGate
        '
        Me.edGate.Location = New System.Drawing.Point(102, 57)
        Me.edGate.Name = "edGate"
        Me.edGate.Size = New System.Drawing.Size(233, 20)
        Me.edGate.TabIndex = 39
        '
        'edMask
        '
        Me.edMask.Location = New System.Drawing.Point(102, 34)
        Me.edMask.Name = "edMask"
        Me.edMask.Size = New System.Drawing.Size(233, 20)
        Me.edMask.TabIndex = 38
        '
        'edIP
        '
        Me.edIP.Location = New System.Drawing.Point(102, 11)
        Me.edIP.Name = "edIP"
        Me.edIP.Size = New System.Drawing.Size(233, 20)
        Me.edIP.TabIndex = 37
        '
        'cbDHCP
        '
        Me.cbDHCP.AutoSize = True
        Me.cbDHCP.Location = New System.Drawing.Point(12, 94)
        Me.cbDHCP.Name = "cbDHCP"
        Me.cbDHCP.Size = New System.Drawing.Size(92, 17)
        Me.cbDHCP.TabIndex = 36
        Me.cbDHCP.Text = "Enable DHCP"
        Me.cbDHCP.UseVisualStyleBackColor = True
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(11, 60)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(52, 13)
        Me.label17.TabIndex = 35
        Me.label17.Text = "Gateway:"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(11, 37)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(36, 13)
        Me.label7.TabIndex = 34
        Me.label7.Text = "Mask:"
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(11, 14)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(20, 13)
        Me.label9.TabIndex = 33
        Me.label9.Text = "IP:"
        '
        'fmSetIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 197)
        Me.Controls.Add(Me.bkClose)
        Me.Controls.Add(Me.bkSet2)
        Me.Controls.Add(Me.edDNS)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.bkSet1)
        Me.Controls.Add(Me.edGate)
        Me.Controls.Add(Me.edMask)
        Me.Controls.Add(Me.edIP)
        Me.Controls.Add(Me.cbDHCP)
        Me.Controls.Add(Me.label17)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "fmSetIP"
        Me.Text = "fmSetIP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents bkClose As System.Windows.Forms.Button
    Private WithEvents bkSet2 As System.Windows.Forms.Button
    Private WithEvents edDNS As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents bkSet1 As System.Windows.Forms.Button
    Private WithEvents edGate As System.Windows.Forms.TextBox
    Private WithEvents edMask As System.Windows.Forms.TextBox
    Private WithEvents edIP As System.Windows.Forms.TextBox
    Private WithEvents cbDHCP As System.Windows.Forms.CheckBox
    Private WithEvents label17 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
End Class
End Namespace
