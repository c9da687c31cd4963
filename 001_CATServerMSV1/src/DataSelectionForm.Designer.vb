<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataSelectionForm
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SelView = New System.Windows.Forms.DataGridView
        Me.Execute_PB = New System.Windows.Forms.Button
        Me.Cancel_PB = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.SelView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(481, 109)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection Instructions"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'SelView
        '
        Me.SelView.AllowUserToAddRows = False
        Me.SelView.AllowUserToDeleteRows = False
        Me.SelView.Location = New System.Drawing.Point(12, 138)
        Me.SelView.MultiSelect = False
        Me.SelView.Name = "SelView"
        Me.SelView.Size = New System.Drawing.Size(481, 104)
        Me.SelView.TabIndex = 1
        '
        'Execute_PB
        '
        Me.Execute_PB.Location = New System.Drawing.Point(12, 251)
        Me.Execute_PB.Name = "Execute_PB"
        Me.Execute_PB.Size = New System.Drawing.Size(117, 24)
        Me.Execute_PB.TabIndex = 2
        Me.Execute_PB.Text = "OK"
        Me.Execute_PB.UseVisualStyleBackColor = True
        '
        'Cancel_PB
        '
        Me.Cancel_PB.Location = New System.Drawing.Point(142, 251)
        Me.Cancel_PB.Name = "Cancel_PB"
        Me.Cancel_PB.Size = New System.Drawing.Size(117, 24)
        Me.Cancel_PB.TabIndex = 3
        Me.Cancel_PB.Text = "Cancel"
        Me.Cancel_PB.UseVisualStyleBackColor = True
        '
        'DataSelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 287)
        Me.Controls.Add(Me.Cancel_PB)
        Me.Controls.Add(Me.Execute_PB)
        Me.Controls.Add(Me.SelView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "DataSelectionForm"
        Me.Text = "Selections Form"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.SelView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SelView As System.Windows.Forms.DataGridView
    Friend WithEvents Execute_PB As System.Windows.Forms.Button
    Friend WithEvents Cancel_PB As System.Windows.Forms.Button
End Class
