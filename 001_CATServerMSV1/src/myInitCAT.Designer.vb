<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myInitCAT
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.UsingRadius_Ck = New System.Windows.Forms.CheckBox
        Me.UsingFixedPW_Ck = New System.Windows.Forms.CheckBox
        Me.Init_PB = New System.Windows.Forms.Button
        Me.Back_PB = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Label2"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 91)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Installation - Step 3"
        '
        'UsingRadius_Ck
        '
        Me.UsingRadius_Ck.AutoSize = True
        Me.UsingRadius_Ck.Location = New System.Drawing.Point(10, 118)
        Me.UsingRadius_Ck.Name = "UsingRadius_Ck"
        Me.UsingRadius_Ck.Size = New System.Drawing.Size(200, 17)
        Me.UsingRadius_Ck.TabIndex = 0
        Me.UsingRadius_Ck.Text = "CAT is using Radius"
        Me.UsingRadius_Ck.UseVisualStyleBackColor = True
        '
        'UsingFixedPW_Ck
        '
        Me.UsingFixedPW_Ck.AutoSize = True
        Me.UsingFixedPW_Ck.Location = New System.Drawing.Point(10, 141)
        Me.UsingFixedPW_Ck.Name = "UsingFixedPW_Ck"
        Me.UsingFixedPW_Ck.Size = New System.Drawing.Size(200, 17)
        Me.UsingFixedPW_Ck.TabIndex = 1
        Me.UsingFixedPW_Ck.Text = "Identities use Fixed Passwords"
        Me.UsingFixedPW_Ck.UseVisualStyleBackColor = True
        '
        'Init_PB
        '
        Me.Init_PB.Location = New System.Drawing.Point(10, 172)
        Me.Init_PB.Name = "Init_PB"
        Me.Init_PB.Size = New System.Drawing.Size(237, 24)
        Me.Init_PB.TabIndex = 2
        Me.Init_PB.Text = "Initiate CAT && Continue"
        Me.Init_PB.UseVisualStyleBackColor = True
        '
        'Back_PB
        '
        Me.Back_PB.Location = New System.Drawing.Point(256, 239)
        Me.Back_PB.Name = "Back_PB"
        Me.Back_PB.Size = New System.Drawing.Size(49, 24)
        Me.Back_PB.TabIndex = 3
        Me.Back_PB.Text = "< Back"
        Me.Back_PB.UseVisualStyleBackColor = True
        '
        'myInitCAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UsingRadius_Ck)
        Me.Controls.Add(Me.UsingFixedPW_Ck)
        Me.Controls.Add(Me.Back_PB)
        Me.Controls.Add(Me.Init_PB)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "myInitCAT"
        Me.Size = New System.Drawing.Size(318, 280)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UsingRadius_Ck As System.Windows.Forms.CheckBox
    Friend WithEvents UsingFixedPW_Ck As System.Windows.Forms.CheckBox
    Friend WithEvents Init_PB As System.Windows.Forms.Button
    Friend WithEvents Back_PB As System.Windows.Forms.Button

End Class
