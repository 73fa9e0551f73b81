Namespace Sample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPing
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
        Me.lbRes = New System.Windows.Forms.Label
        Me.bkClose = New System.Windows.Forms.Button
        Me.bkPing = New System.Windows.Forms.Button
        Me.edPing = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbRes
        '
        Me.lbRes.Location = New System.Drawing.Point(9, 133)
        Me.lbRes.Name = "lbRes"
        Me.lbRes.Size = New System.Drawing.Size(412, 23)
        Me.lbRes.TabIndex = 19
        Me.lbRes.Text = "-----"
        Me.lbRes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bkClose
        '
        Me.bkClose.Location = New System.Drawing.Point(180, 183)
        Me.bkClose.Name = "bkClose"
        Me.bkClose.Size = New System.Drawing.Size(75, 23)
        Me.bkClose.TabIndex = 18
        Me.bkClose.Text = "Close"
        Me.bkClose.UseVisualStyleBackColor = True
        '
        'bkPing
        '
        Me.bkPing.Location = New System.Drawing.Point(180, 87)
        Me.bkPing.Name = "bkPing"
        Me.bkPing.Size = New System.Drawing.Size(75, 23)
        Me.bkPing.TabIndex = 17
        Me.bkPing.Text = "Ping"
        Me.bkPing.UseVisualStyleBackColor = True
        '
        'edPing
        '
        Me.edPing.Location = New System.Drawing.Point(116, 47)
        Me.edPing.Name = "edPing"
        Me.edPing.Size = New System.Drawing.Size(202, 20)
        Me.edPing.TabIndex = 16
        Me.edPing.Text = "localhost"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Enter host name or IP address to ping (e.g. 127.0.0.1 or google.com):"
        '
        'fmPing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 218)
        Me.Controls.Add(Me.lbRes)
        Me.Controls.Add(Me.bkClose)
        Me.Controls.Add(Me.bkPing)
        Me.Controls.Add(Me.edPing)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "fmPing"
        Me.Text = "fmPing"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbRes As System.Windows.Forms.Label
    Friend WithEvents bkClose As System.Windows.Forms.Button
    Friend WithEvents bkPing As System.Windows.Forms.Button
    Friend WithEvents edPing As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
