<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Очистка ресурсов.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (components IsNot Nothing) Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Обязательная переменная конструктора.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Обязательный метод для поддержки конструктора - не изменяйте содержимое данного метода при помощи редактора кода.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.fe_button_rename_computer = New System.Windows.Forms.Button()
        Me.fe_button_join_domain = New System.Windows.Forms.Button()
        Me.fe_button_leave_domain = New System.Windows.Forms.Button()
        Me.fe_button_settings = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'fe_button_rename_computer
        '
        Me.fe_button_rename_computer.Location = New System.Drawing.Point(13, 13)
        Me.fe_button_rename_computer.Name = StringDecryptor.Lookup(638871152)
        Me.fe_button_rename_computer.Size = New System.Drawing.Size(184, 51)
        Me.fe_button_rename_computer.TabIndex = 0
        Me.fe_button_rename_computer.Text = StringDecryptor.Lookup(638871148)
        Me.fe_button_rename_computer.UseVisualStyleBackColor = True
        '
        'fe_button_join_domain
        '
        Me.fe_button_join_domain.Location = New System.Drawing.Point(13, 70)
        Me.fe_button_join_domain.Name = StringDecryptor.Lookup(638871128)
        Me.fe_button_join_domain.Size = New System.Drawing.Size(184, 51)
        Me.fe_button_join_domain.TabIndex = 1
        Me.fe_button_join_domain.Text = StringDecryptor.Lookup(638871299)
        Me.fe_button_join_domain.UseVisualStyleBackColor = True
        '
        'fe_button_leave_domain
        '
        Me.fe_button_leave_domain.Location = New System.Drawing.Point(12, 127)
        Me.fe_button_leave_domain.Name = StringDecryptor.Lookup(638871182)
        Me.fe_button_leave_domain.Size = New System.Drawing.Size(184, 51)
        Me.fe_button_leave_domain.TabIndex = 2
        Me.fe_button_leave_domain.Text = StringDecryptor.Lookup(638871506)
        Me.fe_button_leave_domain.UseVisualStyleBackColor = True
        '
        'fe_button_settings
        '
        Me.fe_button_settings.Location = New System.Drawing.Point(12, 184)
        Me.fe_button_settings.Name = StringDecryptor.Lookup(638871204)
        Me.fe_button_settings.Size = New System.Drawing.Size(184, 51)
        Me.fe_button_settings.TabIndex = 3
        Me.fe_button_settings.Text = StringDecryptor.Lookup(638871123)
        Me.fe_button_settings.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(209, 246)
        Me.Controls.Add(Me.fe_button_settings)
        Me.Controls.Add(Me.fe_button_leave_domain)
        Me.Controls.Add(Me.fe_button_join_domain)
        Me.Controls.Add(Me.fe_button_rename_computer)
        Me.Font = New System.Drawing.Font(StringDecryptor.Lookup(638871169), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = StringDecryptor.Lookup(638871093)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringDecryptor.Lookup(638871074)
        Me.ResumeLayout(False)
    End Sub

#Region "element window"
    Friend WithEvents fe_button_rename_computer As System.Windows.Forms.Button
    Friend WithEvents fe_button_join_domain As System.Windows.Forms.Button
    Friend WithEvents fe_button_leave_domain As System.Windows.Forms.Button
    Friend WithEvents fe_button_settings As System.Windows.Forms.Button
#End Region

End Class
