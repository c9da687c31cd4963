<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myExportFile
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExportTable_Txt = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Selection_Txt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.FileName_Txt = New System.Windows.Forms.TextBox
        Me.Browse_PB = New System.Windows.Forms.Button
        Me.Export_PB = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Export"
        '
        'ExportTable_Txt
        '
        Me.ExportTable_Txt.Location = New System.Drawing.Point(90, 12)
        Me.ExportTable_Txt.Name = "ExportTable_Txt"
        Me.ExportTable_Txt.ReadOnly = True
        Me.ExportTable_Txt.Size = New System.Drawing.Size(300, 20)
        Me.ExportTable_Txt.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Selection"
        '
        'Selection_Txt
        '
        Me.Selection_Txt.Location = New System.Drawing.Point(90, 42)
        Me.Selection_Txt.Multiline = True
        Me.Selection_Txt.Name = "Selection_Txt"
        Me.Selection_Txt.ReadOnly = True
        Me.Selection_Txt.Size = New System.Drawing.Size(400, 80)
        Me.Selection_Txt.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "File Name"
        '
        'FileName_Txt
        '
        Me.FileName_Txt.Location = New System.Drawing.Point(90, 132)
        Me.FileName_Txt.Name = "FileName_Txt"
        Me.FileName_Txt.Size = New System.Drawing.Size(300, 20)
        Me.FileName_Txt.TabIndex = 0
        '
        'Browse_PB
        '
        Me.Browse_PB.Location = New System.Drawing.Point(400, 130)
        Me.Browse_PB.Name = "Browse_PB"
        Me.Browse_PB.Size = New System.Drawing.Size(90, 24)
        Me.Browse_PB.TabIndex = 1
        Me.Browse_PB.Text = "Browse..."
        Me.Browse_PB.UseVisualStyleBackColor = True
        '
        'Export_PB
        '
        Me.Export_PB.Location = New System.Drawing.Point(90, 165)
        Me.Export_PB.Name = "Export_PB"
        Me.Export_PB.Size = New System.Drawing.Size(150, 24)
        Me.Export_PB.TabIndex = 2
        Me.Export_PB.Text = "Export"
        Me.Export_PB.UseVisualStyleBackColor = True
        '
        'myExportFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Export_PB)
        Me.Controls.Add(Me.Browse_PB)
        Me.Controls.Add(Me.FileName_Txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Selection_Txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ExportTable_Txt)
        Me.Controls.Add(Me.Label1)
        Me.Name = "myExportFile"
        Me.Size = New System.Drawing.Size(510, 280)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExportTable_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Selection_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FileName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Browse_PB As System.Windows.Forms.Button
    Friend WithEvents Export_PB As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
