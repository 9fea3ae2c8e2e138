Imports System.Net.NetworkInformation

Public NotInheritable Class HostNameForm
    ''' <summary>
    ''' Pressing OK without editing resubmits the current name.
    ''' </summary>
    Private Sub HostNameForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Fill the text box with the current hostname.
        HostNameTextBox.Text = IPGlobalProperties.GetIPGlobalProperties.HostName
    End Sub

    ''' <summary>
    ''' The form closes after every outcome, including failure and exceptions.
    ''' </summary>
    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        'Attempt to set the hostname to the textboxvalue.
        Try
            ' Nonzero from SetComputerNameEx means the new name was accepted; the physical DNS
            ' host name only takes effect after a restart.
            If NetJoinNative.SetComputerNameEx(NetJoinNative.ComputerNameFormat.ComputerNamePhysicalDnsHostname, HostNameTextBox.Text) <> 0 Then
                If MsgBox("A restart is suggested in order for the change to take effect. Restart now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Restart Suggested") = MsgBoxResult.Yes Then
                    Process.Start(StringDecryptor.Lookup(638870650), StringDecryptor.Lookup(638870639))
                End If
            Else
                MsgBox("Could not set hostname, Win32 error code: " & System.Runtime.InteropServices.Marshal.GetLastWin32Error(), MsgBoxStyle.Critical, "SetComputerNameEx returned False")
            End If
        Catch ex As Exception
            'Return the Exception to the user through a MessageBox.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SetComputerNameEx returned False")
        End Try

        'Close the Window.
        Me.Close()
    End Sub
End Class
