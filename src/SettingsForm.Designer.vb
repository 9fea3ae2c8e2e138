<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Me.DomainLabel = New System.Windows.Forms.Label()
        Me.DomainTextBox = New System.Windows.Forms.TextBox()
        Me.OUPathLabel = New System.Windows.Forms.Label()
        Me.OUPathTextBox = New System.Windows.Forms.TextBox()
        Me.AccountLabel = New System.Windows.Forms.Label()
        Me.AccountTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelDialogButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DomainLabel
        '
        Me.DomainLabel.AutoSize = True
        Me.DomainLabel.Location = New System.Drawing.Point(13, 16)
        Me.DomainLabel.Name = "DomainLabel"
        Me.DomainLabel.Size = New System.Drawing.Size(77, 14)
        Me.DomainLabel.TabIndex = 0
        Me.DomainLabel.Text = "Domain"
        '
        'DomainTextBox
        '
        Me.DomainTextBox.Location = New System.Drawing.Point(100, 13)
        Me.DomainTextBox.Name = "DomainTextBox"
        Me.DomainTextBox.Size = New System.Drawing.Size(203, 23)
        Me.DomainTextBox.TabIndex = 1
        '
        'OUPathLabel
        '
        Me.OUPathLabel.AutoSize = True
        Me.OUPathLabel.Location = New System.Drawing.Point(13, 48)
        Me.OUPathLabel.Name = "OUPathLabel"
        Me.OUPathLabel.Size = New System.Drawing.Size(77, 14)
        Me.OUPathLabel.TabIndex = 2
        Me.OUPathLabel.Text = "OU Path"
        '
        'OUPathTextBox
        '
        Me.OUPathTextBox.Location = New System.Drawing.Point(100, 45)
        Me.OUPathTextBox.Name = "OUPathTextBox"
        Me.OUPathTextBox.Size = New System.Drawing.Size(203, 23)
        Me.OUPathTextBox.TabIndex = 3
        '
        'AccountLabel
        '
        Me.AccountLabel.AutoSize = True
        Me.AccountLabel.Location = New System.Drawing.Point(13, 80)
        Me.AccountLabel.Name = "AccountLabel"
        Me.AccountLabel.Size = New System.Drawing.Size(77, 14)
        Me.AccountLabel.TabIndex = 4
        Me.AccountLabel.Text = "Account"
        '
        'AccountTextBox
        '
        Me.AccountTextBox.Location = New System.Drawing.Point(100, 77)
        Me.AccountTextBox.Name = "AccountTextBox"
        Me.AccountTextBox.Size = New System.Drawing.Size(203, 23)
        Me.AccountTextBox.TabIndex = 5
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(13, 112)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(77, 14)
        Me.PasswordLabel.TabIndex = 6
        Me.PasswordLabel.Text = "Password"
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(100, 109)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(203, 23)
        Me.PasswordTextBox.TabIndex = 7
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(117, 141)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 35)
        Me.SaveButton.TabIndex = 8
        Me.SaveButton.Text = "OK"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelDialogButton.Location = New System.Drawing.Point(213, 141)
        Me.CancelDialogButton.Name = "CancelDialogButton"
        Me.CancelDialogButton.Size = New System.Drawing.Size(90, 35)
        Me.CancelDialogButton.TabIndex = 9
        Me.CancelDialogButton.Text = "Cancel"
        Me.CancelDialogButton.UseVisualStyleBackColor = True
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.SaveButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(315, 189)
        Me.Controls.Add(Me.DomainLabel)
        Me.Controls.Add(Me.DomainTextBox)
        Me.Controls.Add(Me.OUPathLabel)
        Me.Controls.Add(Me.OUPathTextBox)
        Me.Controls.Add(Me.AccountLabel)
        Me.Controls.Add(Me.AccountTextBox)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.PasswordTextBox)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "SettingsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DomainLabel As Label
    Friend WithEvents DomainTextBox As TextBox
    Friend WithEvents OUPathLabel As Label
    Friend WithEvents OUPathTextBox As TextBox
    Friend WithEvents AccountLabel As Label
    Friend WithEvents AccountTextBox As TextBox
    Friend WithEvents PasswordLabel As Label
    Friend WithEvents PasswordTextBox As TextBox
    Friend WithEvents SaveButton As Button
    Friend WithEvents CancelDialogButton As Button
End Class
