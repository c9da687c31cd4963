<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myStartStopRadius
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.StartStop_PB = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadiusLastSS_Txt = New System.Windows.Forms.TextBox
        Me.StartMode_PD = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 73)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Start Stop Radius"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        '
        'StartStop_PB
        '
        Me.StartStop_PB.Location = New System.Drawing.Point(19, 146)
        Me.StartStop_PB.Name = "StartStop_PB"
        Me.StartStop_PB.Size = New System.Drawing.Size(107, 22)
        Me.StartStop_PB.TabIndex = 1
        Me.StartStop_PB.Text = "Button1"
        Me.StartStop_PB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Last Start/Stop date: "
        '
        'RadiusLastSS_Txt
        '
        Me.RadiusLastSS_Txt.Location = New System.Drawing.Point(145, 104)
        Me.RadiusLastSS_Txt.Name = "RadiusLastSS_Txt"
        Me.RadiusLastSS_Txt.ReadOnly = True
        Me.RadiusLastSS_Txt.Size = New System.Drawing.Size(182, 20)
        Me.RadiusLastSS_Txt.TabIndex = 3
        '
        'StartMode_PD
        '
        Me.StartMode_PD.FormattingEnabled = True
        Me.StartMode_PD.Items.AddRange(New Object() {"Normal", "Debug"})
        Me.StartMode_PD.Location = New System.Drawing.Point(145, 146)
        Me.StartMode_PD.Name = "StartMode_PD"
        Me.StartMode_PD.Size = New System.Drawing.Size(182, 21)
        Me.StartMode_PD.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(142, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Start mode"
        '
        'myStartStopRadius
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StartMode_PD)
        Me.Controls.Add(Me.RadiusLastSS_Txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StartStop_PB)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "myStartStopRadius"
        Me.Size = New System.Drawing.Size(346, 199)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StartStop_PB As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadiusLastSS_Txt As System.Windows.Forms.TextBox
    Friend WithEvents StartMode_PD As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
