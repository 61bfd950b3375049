Imports System

Namespace Encryption
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimpleEncryptionSetupDialog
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
        Me.lblEncryptionKey = New System.Windows.Forms.Label()
        Me.txtEncryptionKey = New System.Windows.Forms.TextBox()
        Me.txtInitialVector = New System.Windows.Forms.TextBox()
        Me.lblInitialVector = New System.Windows.Forms.Label()
        Me.txtSaltValue = New System.Windows.Forms.TextBox()
        Me.lblSaltValue = New System.Windows.Forms.Label()
        Me.txtPassPhrase = New System.Windows.Forms.TextBox()
        Me.lblPassPhrase = New System.Windows.Forms.Label()
        Me.grpData = New System.Windows.Forms.GroupBox()
        Me.grpActions = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpData.SuspendLayout()
        Me.grpActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEncryptionKey
        '
        Me.lblEncryptionKey.AutoSize = True
        Me.lblEncryptionKey.Location = New System.Drawing.Point(4, 22)
        Me.lblEncryptionKey.Name = "lblEncryptionKey"
        Me.lblEncryptionKey.Size = New System.Drawing.Size(81, 13)
        Me.lblEncryptionKey.TabIndex = 0
        Me.lblEncryptionKey.Text = "Encryption Key:"
        Me.lblEncryptionKey.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEncryptionKey
        '
        Me.txtEncryptionKey.Location = New System.Drawing.Point(91, 19)
        Me.txtEncryptionKey.MaxLength = 128
        Me.txtEncryptionKey.Name = "txtEncryptionKey"
        Me.txtEncryptionKey.Size = New System.Drawing.Size(447, 20)
        Me.txtEncryptionKey.TabIndex = 1
        '
        'txtInitialVector
        '
        Me.txtInitialVector.Location = New System.Drawing.Point(91, 42)
        Me.txtInitialVector.MaxLength = 16
        Me.txtInitialVector.Name = "txtInitialVector"
        Me.txtInitialVector.Size = New System.Drawing.Size(205, 20)
        Me.txtInitialVector.TabIndex = 3
        '
        'lblInitialVector
        '
        Me.lblInitialVector.AutoSize = True
        Me.lblInitialVector.Location = New System.Drawing.Point(17, 45)
        Me.lblInitialVector.Name = "lblInitialVector"
        Me.lblInitialVector.Size = New System.Drawing.Size(68, 13)
        Me.lblInitialVector.TabIndex = 2
        Me.lblInitialVector.Text = "Initial Vector:"
        Me.lblInitialVector.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSaltValue
        '
        Me.txtSaltValue.Location = New System.Drawing.Point(91, 65)
        Me.txtSaltValue.MaxLength = 128
        Me.txtSaltValue.Name = "txtSaltValue"
        Me.txtSaltValue.Size = New System.Drawing.Size(447, 20)
        Me.txtSaltValue.TabIndex = 5
        '
        'lblSaltValue
        '
        Me.lblSaltValue.AutoSize = True
        Me.lblSaltValue.Location = New System.Drawing.Point(27, 68)
        Me.lblSaltValue.Name = "lblSaltValue"
        Me.lblSaltValue.Size = New System.Drawing.Size(58, 13)
        Me.lblSaltValue.TabIndex = 4
        Me.lblSaltValue.Text = "Salt Value:"
        Me.lblSaltValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPassPhrase
        '
        Me.txtPassPhrase.Location = New System.Drawing.Point(91, 88)
        Me.txtPassPhrase.MaxLength = 128
        Me.txtPassPhrase.Name = "txtPassPhrase"
        Me.txtPassPhrase.Size = New System.Drawing.Size(447, 20)
        Me.txtPassPhrase.TabIndex = 7
        '
        'lblPassPhrase
        '
        Me.lblPassPhrase.AutoSize = True
        Me.lblPassPhrase.Location = New System.Drawing.Point(16, 91)
        Me.lblPassPhrase.Name = "lblPassPhrase"
        Me.lblPassPhrase.Size = New System.Drawing.Size(69, 13)
        Me.lblPassPhrase.TabIndex = 6
        Me.lblPassPhrase.Text = "Pass Phrase:"
        Me.lblPassPhrase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpData
        '
        Me.grpData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpData.Controls.Add(Me.lblEncryptionKey)
        Me.grpData.Controls.Add(Me.txtPassPhrase)
        Me.grpData.Controls.Add(Me.txtEncryptionKey)
        Me.grpData.Controls.Add(Me.lblPassPhrase)
        Me.grpData.Controls.Add(Me.lblInitialVector)
        Me.grpData.Controls.Add(Me.txtSaltValue)
        Me.grpData.Controls.Add(Me.txtInitialVector)
        Me.grpData.Controls.Add(Me.lblSaltValue)
        Me.grpData.Location = New System.Drawing.Point(-1, 0)
        Me.grpData.Name = "grpData"
        Me.grpData.Size = New System.Drawing.Size(548, 138)
        Me.grpData.TabIndex = 0
        Me.grpData.TabStop = False
        '
        'grpActions
        '
        Me.grpActions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpActions.Controls.Add(Me.btnClose)
        Me.grpActions.Controls.Add(Me.btnSave)
        Me.grpActions.Location = New System.Drawing.Point(-1, 136)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(548, 55)
        Me.grpActions.TabIndex = 1
        Me.grpActions.TabStop = False
        Me.grpActions.Text = "Actions"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(282, 19)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "C&lose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(191, 19)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'SimpleEncryptionSetupDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 193)
        Me.Controls.Add(Me.grpActions)
        Me.Controls.Add(Me.grpData)
        Me.Name = "SimpleEncryptionSetupDialog"
        Me.Text = "Encryption Setup Dialog"
        Me.grpData.ResumeLayout(False)
        Me.grpData.PerformLayout()
        Me.grpActions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblEncryptionKey As Label
    Friend WithEvents txtEncryptionKey As TextBox
    Friend WithEvents txtInitialVector As TextBox
    Friend WithEvents lblInitialVector As Label
    Friend WithEvents txtSaltValue As TextBox
    Friend WithEvents lblSaltValue As Label
    Friend WithEvents txtPassPhrase As TextBox
    Friend WithEvents lblPassPhrase As Label
    Friend WithEvents grpData As GroupBox
    Friend WithEvents grpActions As GroupBox
    Friend WithEvents btnClose As Button
    Friend WithEvents btnSave As Button
End Class
End Namespace
