<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myUpdateRadiusDetails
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.SaveRadiusPath_PB = New System.Windows.Forms.Button
        Me.RadiusPath_Txt = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LocatePath_PB = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(347, 65)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Update Radius Details"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'SaveRadiusPath_PB
        '
        Me.SaveRadiusPath_PB.Location = New System.Drawing.Point(26, 163)
        Me.SaveRadiusPath_PB.Name = "SaveRadiusPath_PB"
        Me.SaveRadiusPath_PB.Size = New System.Drawing.Size(111, 24)
        Me.SaveRadiusPath_PB.TabIndex = 1
        Me.SaveRadiusPath_PB.Text = "Save Path"
        Me.SaveRadiusPath_PB.UseVisualStyleBackColor = True
        '
        'RadiusPath_Txt
        '
        Me.RadiusPath_Txt.Location = New System.Drawing.Point(26, 125)
        Me.RadiusPath_Txt.Name = "RadiusPath_Txt"
        Me.RadiusPath_Txt.Size = New System.Drawing.Size(307, 20)
        Me.RadiusPath_Txt.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "The Radius Folder Path"
        '
        'LocatePath_PB
        '
        Me.LocatePath_PB.Location = New System.Drawing.Point(343, 125)
        Me.LocatePath_PB.Name = "LocatePath_PB"
        Me.LocatePath_PB.Size = New System.Drawing.Size(29, 19)
        Me.LocatePath_PB.TabIndex = 4
        Me.LocatePath_PB.Text = "..."
        Me.LocatePath_PB.UseVisualStyleBackColor = True
        '
        'myUpdateRadiusDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LocatePath_PB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RadiusPath_Txt)
        Me.Controls.Add(Me.SaveRadiusPath_PB)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "myUpdateRadiusDetails"
        Me.Size = New System.Drawing.Size(385, 190)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveRadiusPath_PB As System.Windows.Forms.Button
    Friend WithEvents RadiusPath_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LocatePath_PB As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
