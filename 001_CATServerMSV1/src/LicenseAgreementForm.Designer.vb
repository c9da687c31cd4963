<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseAgreementForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.License_Txt = New System.Windows.Forms.TextBox
        Me.OK_PB = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'License_Txt
        '
        Me.License_Txt.Location = New System.Drawing.Point(12, 12)
        Me.License_Txt.Multiline = True
        Me.License_Txt.Name = "License_Txt"
        Me.License_Txt.ReadOnly = True
        Me.License_Txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.License_Txt.Size = New System.Drawing.Size(420, 230)
        Me.License_Txt.TabIndex = 1
        '
        'OK_PB
        '
        Me.OK_PB.Location = New System.Drawing.Point(357, 250)
        Me.OK_PB.Name = "OK_PB"
        Me.OK_PB.Size = New System.Drawing.Size(75, 24)
        Me.OK_PB.TabIndex = 0
        Me.OK_PB.Text = "OK"
        Me.OK_PB.UseVisualStyleBackColor = True
        '
        'LicenseAgreementForm
        '
        Me.AcceptButton = Me.OK_PB
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 286)
        Me.Controls.Add(Me.OK_PB)
        Me.Controls.Add(Me.License_Txt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LicenseAgreementForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License Agreement"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents License_Txt As System.Windows.Forms.TextBox
    Friend WithEvents OK_PB As System.Windows.Forms.Button

End Class
