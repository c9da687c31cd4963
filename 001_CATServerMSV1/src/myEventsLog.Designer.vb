<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myEventsLog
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
        Me.LogView1 = New System.Windows.Forms.DataGridView
        CType(Me.LogView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogView1
        '
        Me.LogView1.AllowUserToAddRows = False
        Me.LogView1.AllowUserToDeleteRows = False
        Me.LogView1.Location = New System.Drawing.Point(10, 10)
        Me.LogView1.Name = "LogView1"
        Me.LogView1.ReadOnly = True
        Me.LogView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LogView1.Size = New System.Drawing.Size(617, 260)
        Me.LogView1.TabIndex = 0
        '
        'myEventsLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LogView1)
        Me.Name = "myEventsLog"
        Me.Size = New System.Drawing.Size(647, 299)
        CType(Me.LogView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogView1 As System.Windows.Forms.DataGridView

End Class
