<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowSQLForm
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
        Me.CurrReportSQL_Txt = New System.Windows.Forms.TextBox
        Me.Back_PB = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.UnLock_Chk = New System.Windows.Forms.CheckBox
        Me.TestSQL_PB = New System.Windows.Forms.Button
        Me.Execute_PB = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CurrReportSQL_Txt
        '
        Me.CurrReportSQL_Txt.Location = New System.Drawing.Point(24, 82)
        Me.CurrReportSQL_Txt.Multiline = True
        Me.CurrReportSQL_Txt.Name = "CurrReportSQL_Txt"
        Me.CurrReportSQL_Txt.ReadOnly = True
        Me.CurrReportSQL_Txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CurrReportSQL_Txt.Size = New System.Drawing.Size(494, 148)
        Me.CurrReportSQL_Txt.TabIndex = 0
        '
        'Back_PB
        '
        Me.Back_PB.Location = New System.Drawing.Point(25, 236)
        Me.Back_PB.Name = "Back_PB"
        Me.Back_PB.Size = New System.Drawing.Size(121, 29)
        Me.Back_PB.TabIndex = 1
        Me.Back_PB.Text = "Back to Filter Form"
        Me.Back_PB.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 44)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(477, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "You can Unlock the SQL TextBox and change it.  You must successfuly test it in or" & _
            "der to execute it."
        '
        'UnLock_Chk
        '
        Me.UnLock_Chk.AutoSize = True
        Me.UnLock_Chk.Location = New System.Drawing.Point(24, 59)
        Me.UnLock_Chk.Name = "UnLock_Chk"
        Me.UnLock_Chk.Size = New System.Drawing.Size(221, 17)
        Me.UnLock_Chk.TabIndex = 3
        Me.UnLock_Chk.Text = "Unlock SQL TextBox and allow changing"
        Me.UnLock_Chk.UseVisualStyleBackColor = True
        '
        'TestSQL_PB
        '
        Me.TestSQL_PB.Location = New System.Drawing.Point(159, 236)
        Me.TestSQL_PB.Name = "TestSQL_PB"
        Me.TestSQL_PB.Size = New System.Drawing.Size(121, 29)
        Me.TestSQL_PB.TabIndex = 4
        Me.TestSQL_PB.Text = "Test SQL"
        Me.TestSQL_PB.UseVisualStyleBackColor = True
        '
        'Execute_PB
        '
        Me.Execute_PB.Location = New System.Drawing.Point(284, 236)
        Me.Execute_PB.Name = "Execute_PB"
        Me.Execute_PB.Size = New System.Drawing.Size(121, 29)
        Me.Execute_PB.TabIndex = 5
        Me.Execute_PB.Text = "Exit and Execute"
        Me.Execute_PB.UseVisualStyleBackColor = True
        '
        'ShowSQLForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 277)
        Me.Controls.Add(Me.Execute_PB)
        Me.Controls.Add(Me.TestSQL_PB)
        Me.Controls.Add(Me.UnLock_Chk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Back_PB)
        Me.Controls.Add(Me.CurrReportSQL_Txt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ShowSQLForm"
        Me.Text = "Show SQL"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CurrReportSQL_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Back_PB As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UnLock_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents TestSQL_PB As System.Windows.Forms.Button
    Friend WithEvents Execute_PB As System.Windows.Forms.Button
End Class
