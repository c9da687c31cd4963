<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myReportIsShowing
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ReportTitle_Txt = New System.Windows.Forms.TextBox()
        Me.ReportName_Txt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ReportSelection_Txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Last Selected Report"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Report Title:"
        '
        'ReportTitle_Txt
        '
        Me.ReportTitle_Txt.Location = New System.Drawing.Point(107, 78)
        Me.ReportTitle_Txt.Name = "ReportTitle_Txt"
        Me.ReportTitle_Txt.ReadOnly = True
        Me.ReportTitle_Txt.Size = New System.Drawing.Size(230, 20)
        Me.ReportTitle_Txt.TabIndex = 2
        '
        'ReportName_Txt
        '
        Me.ReportName_Txt.Location = New System.Drawing.Point(107, 105)
        Me.ReportName_Txt.Name = "ReportName_Txt"
        Me.ReportName_Txt.ReadOnly = True
        Me.ReportName_Txt.Size = New System.Drawing.Size(230, 20)
        Me.ReportName_Txt.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Report Name:"
        '
        'ReportSelection_Txt
        '
        Me.ReportSelection_Txt.Location = New System.Drawing.Point(107, 134)
        Me.ReportSelection_Txt.Multiline = True
        Me.ReportSelection_Txt.Name = "ReportSelection_Txt"
        Me.ReportSelection_Txt.ReadOnly = True
        Me.ReportSelection_Txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ReportSelection_Txt.Size = New System.Drawing.Size(230, 108)
        Me.ReportSelection_Txt.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Report Selection:"
        '
        'myReportIsShowing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ReportSelection_Txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ReportName_Txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ReportTitle_Txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "myReportIsShowing"
        Me.Size = New System.Drawing.Size(355, 257)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ReportTitle_Txt As System.Windows.Forms.TextBox
    Friend WithEvents ReportName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ReportSelection_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
