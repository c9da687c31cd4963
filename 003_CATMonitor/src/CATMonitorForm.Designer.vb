<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CATMonitorForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CATMonitorForm))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CATIs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StartCATProcess = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopCATProcess = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenApplication = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "CAT Monitor is Started"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "CAT Monitor"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CATIs, Me.ToolStripSeparator1, Me.StartCATProcess, Me.StopCATProcess, Me.ToolStripSeparator2, Me.OpenApplication, Me.ExitApp})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(227, 148)
        '
        'CATIs
        '
        Me.CATIs.Name = "CATIs"
        Me.CATIs.Size = New System.Drawing.Size(226, 22)
        Me.CATIs.Text = "CAT Is"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(223, 6)
        '
        'StartCATProcess
        '
        Me.StartCATProcess.Name = "StartCATProcess"
        Me.StartCATProcess.Size = New System.Drawing.Size(226, 22)
        Me.StartCATProcess.Text = "Start CAT Service"
        '
        'StopCATProcess
        '
        Me.StopCATProcess.Name = "StopCATProcess"
        Me.StopCATProcess.Size = New System.Drawing.Size(226, 22)
        Me.StopCATProcess.Text = "Stop CAT Service"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(223, 6)
        '
        'OpenApplication
        '
        Me.OpenApplication.Name = "OpenApplication"
        Me.OpenApplication.Size = New System.Drawing.Size(226, 22)
        Me.OpenApplication.Text = "Open CAT Management System"
        '
        'ExitApp
        '
        Me.ExitApp.Name = "ExitApp"
        Me.ExitApp.Size = New System.Drawing.Size(226, 22)
        Me.ExitApp.Text = "Close Monitor"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10000
        '
        'CATMonitorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Name = "CATMonitorForm"
        Me.ShowInTaskbar = False
        Me.Text = "CAT Monitor - hidden"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenApplication As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartCATProcess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopCATProcess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CATIs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
