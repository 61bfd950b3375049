Imports System.Net.NetworkInformation

Namespace Network.Diagnostics
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PingServerDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbPingTimes = New System.Windows.Forms.ListBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'lbPingTimes
        '
        Me.lbPingTimes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbPingTimes.FormattingEnabled = True
        Me.lbPingTimes.Location = New System.Drawing.Point(0, 0)
        Me.lbPingTimes.Name = "lbPingTimes"
        Me.lbPingTimes.Size = New System.Drawing.Size(485, 186)
        Me.lbPingTimes.TabIndex = 0
        '
        'PingServerDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 193)
        Me.Controls.Add(Me.lbPingTimes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "PingServerDialog"
        Me.Text = "Pinging Server"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbPingTimes As System.Windows.Forms.ListBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
End Namespace
