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
        Me.OKButton = New System.Windows.Forms.Button()
        Me.HostNameLabel = New System.Windows.Forms.Label()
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
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(117, 81)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(90, 35)
        Me.OKButton.TabIndex = 1
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'HostNameLabel
        '
        Me.HostNameLabel.AutoSize = True
        Me.HostNameLabel.Location = New System.Drawing.Point(13, 13)
        Me.HostNameLabel.Name = "label"
        Me.HostNameLabel.Size = New System.Drawing.Size(77, 14)
        Me.HostNameLabel.TabIndex = 2
        Me.HostNameLabel.Text = "New Hostname"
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
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(315, 129)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.HostNameLabel)
        Me.Controls.Add(Me.OKButton)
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
    Friend WithEvents OKButton As Button
    Friend WithEvents HostNameLabel As Label
    Friend WithEvents CancelDialogButton As Button
End Class
