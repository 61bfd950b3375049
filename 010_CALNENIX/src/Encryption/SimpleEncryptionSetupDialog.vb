' Shows the four SimpleEncryptionSetup values in text boxes, writes edits back and saves them, and
' on close offers to save unsaved edits. A dirty flag, set by TextChanged handlers, links editing
' to the closing prompt; the handlers are attached only after the boxes are filled.
Imports System
Imports System.Windows.Forms

Namespace Encryption
Public Class SimpleEncryptionSetupDialog
    Private _EncryptionSetup As SimpleEncryptionSetup
    ''' <summary>
    ''' Set by any text box edit; cleared after loading and after saving; read when the form closes.
    ''' </summary>
    Private _DirtyFlag As Boolean

    Public Sub New()
        InitializeComponent()
        InitializeEncryptionSetup()
    End Sub

    Private Sub InitializeEncryptionSetup()
        _EncryptionSetup = New SimpleEncryptionSetup

        With _EncryptionSetup
            Me.txtEncryptionKey.Text = .EncryptionKey
            Me.txtInitialVector.Text = .InitialVector
            Me.txtPassPhrase.Text = .PassPhrase
            Me.txtSaltValue.Text = .Salt
        End With

        _DirtyFlag = False
        ' Attached after the boxes are filled, so loading the stored values raises no handled
        ' TextChanged and the form starts clean.
        AddControlEventHandlers()
    End Sub

    Private Sub SaveButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        With _EncryptionSetup
            .EncryptionKey = Me.txtEncryptionKey.Text
            .InitialVector = Me.txtInitialVector.Text
            .PassPhrase = Me.txtPassPhrase.Text
            .Salt = Me.txtSaltValue.Text
        End With
        _EncryptionSetup.Save()
        ' Cleared so a later close does not ask to save again.
        _DirtyFlag = False
    End Sub

    Private Sub TextBoxTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _DirtyFlag = True
    End Sub

    Private Sub CloseButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DialogClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With no unsaved edits the close goes ahead without a prompt.
        If _DirtyFlag Then
            Select Case MessageBox.Show("Save Changes", "Encryption Setup", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    ' Yes reuses the Save button handler, which copies the boxes into the setup
                    ' and saves it.
                    SaveButtonClick(Me, EventArgs.Empty)
                    RemoveControlEventHandlers()
                    e.Cancel = False
                Case Windows.Forms.DialogResult.No
                    ' No discards the setup object without saving it.
                    _EncryptionSetup = Nothing
                    RemoveControlEventHandlers()
                    e.Cancel = False
                Case Windows.Forms.DialogResult.Cancel
                    ' Cancel keeps the form open, and the flag stays set.
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub AddControlEventHandlers()
        AddHandler txtEncryptionKey.TextChanged, AddressOf TextBoxTextChanged
        AddHandler txtInitialVector.TextChanged, AddressOf TextBoxTextChanged
        AddHandler txtPassPhrase.TextChanged, AddressOf TextBoxTextChanged
        AddHandler txtSaltValue.TextChanged, AddressOf TextBoxTextChanged
    End Sub

    ''' <summary>
    ''' Detaches the four handlers that AddControlEventHandlers attached; called only on the Yes and
    ''' No branches of the closing prompt.
    ''' </summary>
    Private Sub RemoveControlEventHandlers()
        RemoveHandler txtEncryptionKey.TextChanged, AddressOf TextBoxTextChanged
        RemoveHandler txtInitialVector.TextChanged, AddressOf TextBoxTextChanged
        RemoveHandler txtPassPhrase.TextChanged, AddressOf TextBoxTextChanged
        RemoveHandler txtSaltValue.TextChanged, AddressOf TextBoxTextChanged
    End Sub

End Class
End Namespace
