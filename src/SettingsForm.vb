''' <summary>
''' Edits four settings kept under one registry section of the current user. Load fills the boxes
''' through Dispatcher.GetValue, and Save writes them back through Dispatcher.SetValue before
''' closing the form. Only the password is encrypted, with StringEncryptor, and an empty password is
''' stored as an empty string so Load never decrypts an empty value.
''' </summary>
Public NotInheritable Class SettingsForm
    ''' <summary>
    ''' Shows the settings that the join and the leave read, the password decrypted.
    ''' </summary>
    Private Sub SettingsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GetValue gives String.Empty both for a missing value and for one saved empty, so the
        ' check below covers a first run and a cleared password alike.
        Dim stored As String = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017)))

        DomainTextBox.Text = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871031)))
        OUPathTextBox.Text = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871010)))
        AccountTextBox.Text = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638870554)))
        If (stored = String.Empty) Then
            PasswordTextBox.Text = String.Empty
        Else
            PasswordTextBox.Text = New StringEncryptor().Decrypt(stored, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Stores the four settings, the password encrypted and an empty one empty, and closes.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Dispatcher.SetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871031), DomainTextBox.Text)
        Dispatcher.SetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871010), OUPathTextBox.Text)
        Dispatcher.SetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638870554), AccountTextBox.Text)
        ' An empty box is stored as-is rather than encrypted, which keeps the empty check in Load
        ' valid.
        If (PasswordTextBox.Text = String.Empty) Then
            Dispatcher.SetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017), String.Empty)
        Else
            Dispatcher.SetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017), New StringEncryptor().Encrypt(PasswordTextBox.Text, String.Empty))
        End If

        Me.Close()
    End Sub
End Class
