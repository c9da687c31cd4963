<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mySelectDSN
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Me.ConfirmDSN_PB = New System.Windows.Forms.Button
        Me.DSNList_Lst = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenDefDSN_PB = New System.Windows.Forms.Button
        Me.DBType_PD = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.RefreshLst_PB = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TestDSN_PB = New System.Windows.Forms.Button
        Me.Back_PB = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConfirmDSN_PB
        '
        Me.ConfirmDSN_PB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmDSN_PB.Location = New System.Drawing.Point(156, 208)
        Me.ConfirmDSN_PB.Name = "ConfirmDSN_PB"
        Me.ConfirmDSN_PB.Size = New System.Drawing.Size(147, 24)
        Me.ConfirmDSN_PB.TabIndex = 0
        Me.ConfirmDSN_PB.Text = "Save selection && Continue"
        Me.ConfirmDSN_PB.UseVisualStyleBackColor = True
        '
        'DSNList_Lst
        '
        Me.DSNList_Lst.FormattingEnabled = True
        Me.DSNList_Lst.Location = New System.Drawing.Point(26, 172)
        Me.DSNList_Lst.Name = "DSNList_Lst"
        Me.DSNList_Lst.Size = New System.Drawing.Size(161, 21)
        Me.DSNList_Lst.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Please select a DSN from the list "
        '
        'OpenDefDSN_PB
        '
        Me.OpenDefDSN_PB.Location = New System.Drawing.Point(28, 129)
        Me.OpenDefDSN_PB.Name = "OpenDefDSN_PB"
        Me.OpenDefDSN_PB.Size = New System.Drawing.Size(122, 24)
        Me.OpenDefDSN_PB.TabIndex = 4
        Me.OpenDefDSN_PB.Text = "Define New DSN"
        Me.OpenDefDSN_PB.UseVisualStyleBackColor = True
        '
        'DBType_PD
        '
        Me.DBType_PD.FormattingEnabled = True
        Me.DBType_PD.Items.AddRange(New Object() {"MS Access", "MS SQL Server", "MySQL"})
        Me.DBType_PD.Location = New System.Drawing.Point(206, 172)
        Me.DBType_PD.Name = "DBType_PD"
        Me.DBType_PD.Size = New System.Drawing.Size(97, 21)
        Me.DBType_PD.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.DBType_PD, "It is im;portant that you select the correct DB Type to avoid errors later.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(203, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "and DB type"
        '
        'RefreshLst_PB
        '
        Me.RefreshLst_PB.Location = New System.Drawing.Point(181, 129)
        Me.RefreshLst_PB.Name = "RefreshLst_PB"
        Me.RefreshLst_PB.Size = New System.Drawing.Size(122, 24)
        Me.RefreshLst_PB.TabIndex = 7
        Me.RefreshLst_PB.Text = "Refresh DSN List"
        Me.RefreshLst_PB.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 111)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Initiation - Step 2"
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
        'TestDSN_PB
        '
        Me.TestDSN_PB.Location = New System.Drawing.Point(26, 208)
        Me.TestDSN_PB.Name = "TestDSN_PB"
        Me.TestDSN_PB.Size = New System.Drawing.Size(124, 24)
        Me.TestDSN_PB.TabIndex = 9
        Me.TestDSN_PB.Text = "Test DSN"
        Me.TestDSN_PB.UseVisualStyleBackColor = True
        '
        'Back_PB
        '
        Me.Back_PB.Location = New System.Drawing.Point(254, 248)
        Me.Back_PB.Name = "Back_PB"
        Me.Back_PB.Size = New System.Drawing.Size(49, 24)
        Me.Back_PB.TabIndex = 15
        Me.Back_PB.Text = "< Back"
        Me.Back_PB.UseVisualStyleBackColor = True
        '
        'mySelectDSN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Back_PB)
        Me.Controls.Add(Me.TestDSN_PB)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RefreshLst_PB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DBType_PD)
        Me.Controls.Add(Me.OpenDefDSN_PB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DSNList_Lst)
        Me.Controls.Add(Me.ConfirmDSN_PB)
        Me.Name = "mySelectDSN"
        Me.Size = New System.Drawing.Size(321, 275)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ConfirmDSN_PB As System.Windows.Forms.Button
    Friend WithEvents DSNList_Lst As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenDefDSN_PB As System.Windows.Forms.Button
    Friend WithEvents DBType_PD As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RefreshLst_PB As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TestDSN_PB As System.Windows.Forms.Button
    Friend WithEvents Back_PB As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
