<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HostNameForm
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
        Me.HostNameTextBox = New System.Windows.Forms.TextBox()
        Me.CheckButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.CancelDialogButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'HostNameTextBox
        '
        Me.HostNameTextBox.Location = New System.Drawing.Point(16, 42)
        Me.HostNameTextBox.Name = "hostnameTextBox"
        Me.HostNameTextBox.Size = New System.Drawing.Size(287, 23)
        Me.HostNameTextBox.TabIndex = 0
        '
        'CheckButton
        '
        Me.CheckButton.Location = New System.Drawing.Point(117, 81)
        Me.CheckButton.Name = "OKButton"
        Me.CheckButton.Size = New System.Drawing.Size(90, 35)
        Me.CheckButton.TabIndex = 1
        Me.CheckButton.Text = "OK"
        Me.CheckButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(13, 13)
        Me.StatusLabel.Name = "label"
        Me.StatusLabel.Size = New System.Drawing.Size(77, 14)
        Me.StatusLabel.TabIndex = 2
        Me.StatusLabel.Text = "New Hostname"
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelDialogButton.Location = New System.Drawing.Point(213, 81)
        Me.CancelDialogButton.Name = "cancel"
        Me.CancelDialogButton.Size = New System.Drawing.Size(90, 35)
        Me.CancelDialogButton.TabIndex = 2
        Me.CancelDialogButton.Text = "Cancel"
        Me.CancelDialogButton.UseVisualStyleBackColor = True
        '
        'HostNameForm
        '
        Me.AcceptButton = Me.CheckButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(315, 129)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.CheckButton)
        Me.Controls.Add(Me.HostNameTextBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "HostNameForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Computer Name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HostNameTextBox As TextBox
    Friend WithEvents CheckButton As Button
    Friend WithEvents StatusLabel As Label
    Friend WithEvents CancelDialogButton As Button
End Class
