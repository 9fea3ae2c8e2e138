' Joins the computer to a domain or takes it out of one, using the form's buttons, and also opens
' the host-name and settings dialogs. Each domain button disables itself and starts a worker
' thread. The worker reads the domain, account and password settings through Dispatcher.GetValue
' and calls the NetJoinNative wrapper. It stores the native return code in the shared field
' fe_value_join_result, then uses Me.Invoke to run a completion method on the UI thread, which
' re-enables the button and reports success or the code. Join and leave write the same field, so
' each completion reads whichever result was stored last.
Partial Class MainForm

    ''' <summary>
    ''' Результат последней операции с доменом.
    ''' </summary>
    Private fe_value_join_result As Object = Nothing

    ''' <summary>
    ''' Конструктор класса.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Window_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Проверка, привязан ли компьютер к домену.
    ''' </summary>
    Private Sub Check_Domain_Connection(sender As Object, e As EventArgs) Handles fe_button_rename_computer.Click
        ' An empty DomainName from the IP global properties is taken to mean the machine is in no
        ' domain. Only then is the host-name dialog opened modally; otherwise a warning is shown
        ' instead.
        If (System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName = String.Empty) Then
            My.Forms.HostNameForm.ShowDialog()
        Else
            MsgBox(StringDecryptor.Lookup(638870797), MsgBoxStyle.Exclamation, StringDecryptor.Lookup(638870908))
        End If
    End Sub

    ''' <summary>
    ''' Подготовка для запуска рабочей версии подключения компьютера к домену.
    ''' </summary>
    Private Sub Preparing_Join_Domain(sender As Object, e As EventArgs) Handles fe_button_join_domain.Click
        ' Disabling the button keeps a second join from starting while the worker runs;
        ' Join_Domain_Completed re-enables it and restores its text.
        Me.fe_button_join_domain.Enabled = False
        Me.fe_button_join_domain.Text = StringDecryptor.Lookup(638870894)

        ' The native join blocks, so it runs off the UI thread to keep the form responsive. A new
        ' Thread is a foreground thread by default, so the process stays alive until the call
        ' returns.
        Dim fe_value_thread_obj As New System.Threading.Thread(AddressOf Module_Join_Domain)
        fe_value_thread_obj.Start()
    End Sub

    ''' <summary>
    ''' Подготовка для запуска рабочей версии отключения компьютера от домена.
    ''' </summary>
    Private Sub Preparing_Leave_Domain(sender As Object, e As EventArgs) Handles fe_button_leave_domain.Click
        ' Leaving is refused when no domain name is reported, and this check comes before the
        ' button is disabled, so the button stays usable.
        If (System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName = String.Empty) Then
            MsgBox(StringDecryptor.Lookup(638870917), MsgBoxStyle.Exclamation, StringDecryptor.Lookup(638870908))
            Exit Sub
        End If

        Me.fe_button_leave_domain.Enabled = False
        Me.fe_button_leave_domain.Text = StringDecryptor.Lookup(638870958)

        ' Runs Module_Leave_Domain off the UI thread; Leave_Domain_Completed undoes the button
        ' changes.
        Dim fe_value_thread_obj As New System.Threading.Thread(AddressOf Module_Leave_Domain)
        fe_value_thread_obj.Start()
    End Sub

    ''' <summary>
    ''' Открытие окна настроек.
    ''' </summary>
    Private Sub Open_Settings(sender As Object, e As EventArgs) Handles fe_button_settings.Click
        My.Forms.SettingsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Рабочая версия подключения компьютера к домену.
    ''' </summary>
    Private Sub Module_Join_Domain()
        Dim fe_value_domain As String
        Dim fe_value_ouPath As String
        Dim fe_value_account As String
        Dim fe_value_password As String

        ' The domain, OU path, account and stored password are all read with the same first key,
        ' changing only the second one.
        fe_value_domain = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871031)))
        fe_value_ouPath = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871010)))

        ' An empty OU path becomes Nothing, so the native call receives no OU rather than an empty
        ' string.
        If (fe_value_ouPath = String.Empty) Then
            fe_value_ouPath = Nothing
        End If

        fe_value_account = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638870554)))
        fe_value_password = Nothing

        ' An empty stored password is passed as is. Any other value is decrypted first, reading
        ' the setting a second time to do so.
        If (CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017))) = String.Empty) Then
            fe_value_password = String.Empty
        Else
            fe_value_password = New StringDecryptor2().Decrypt(CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017))), String.Empty)
        End If

        ' The account argument is the configured account, a looked-up separator and the domain
        ' joined together. The native return code goes into the shared field, and
        ' Join_Domain_Completed treats zero as success.
        fe_value_join_result = NetJoinNative.NetJoinDomain(Nothing, fe_value_domain, fe_value_ouPath,
                                                           fe_value_account & StringDecryptor.Lookup(638870539) & fe_value_domain,
                                                           fe_value_password,
                                                           NetJoinNative.DomainJoinOptions.JoinDomain Or NetJoinNative.DomainJoinOptions.AcctCreate Or NetJoinNative.DomainJoinOptions.DomainJoinIfJoined)

        ' Invoke runs the completion on the UI thread, where the controls may be touched, and
        ' blocks the worker until it returns.
        Me.Invoke(New InvokeHandler(AddressOf Join_Domain_Completed))
    End Sub

    ''' <summary>
    ''' Обработка результата подключения к домену.
    ''' </summary>
    Private Sub Join_Domain_Completed()
        Try
            Me.fe_button_join_domain.Enabled = True
            Me.fe_button_join_domain.Text = StringDecryptor.Lookup(638871299)

            ' The field is an Object, so comparing it with zero relies on a late-bound conversion.
            ' A nonzero code is put inside the error text, and pressing OK starts a further
            ' process.
            If (fe_value_join_result = 0) Then
                MsgBox(StringDecryptor.Lookup(638870579), MsgBoxStyle.Information, StringDecryptor.Lookup(638870596))
                Process.Start(StringDecryptor.Lookup(638870650), StringDecryptor.Lookup(638870639))
            ElseIf (MsgBox(StringDecryptor.Lookup(638870681) & fe_value_join_result & StringDecryptor.Lookup(638870718), MsgBoxStyle.Critical, StringDecryptor.Lookup(638871319)) = MsgBoxResult.Ok) Then
                Process.Start(StringDecryptor.Lookup(638871304))
            End If

            ' The form closes after either reported outcome, whether success or an error code.
            Me.Close()
        Catch ex As Exception
            ' An exception, for example from Process.Start, whose message contains one particular
            ' looked-up text gets a fixed message and leaves the form open. Any other exception
            ' shows its own message and closes the form.
            If (ex.Message.Contains(StringDecryptor.Lookup(638871418))) Then
                MsgBox(StringDecryptor.Lookup(638871447), MsgBoxStyle.Critical, StringDecryptor.Lookup(638871319))
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, StringDecryptor.Lookup(638871319))
                Me.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Рабочая версия отключения компьютера от домена.
    ''' </summary>
    Private Sub Module_Leave_Domain()
        Dim fe_value_domain As String
        Dim fe_value_account As String
        Dim fe_value_password As String

        fe_value_domain = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871031)))
        fe_value_account = CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638870554)))
        fe_value_password = Nothing

        If (CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017))) = String.Empty) Then
            fe_value_password = String.Empty
        Else
            fe_value_password = New StringDecryptor2().Decrypt(CStr(Dispatcher.GetValue(StringDecryptor.Lookup(638870981), StringDecryptor.Lookup(638871017))), String.Empty)
        End If

        ' Unjoining uses the same composed account and password with the account-delete option.
        ' Its return code overwrites the field the join also uses.
        fe_value_join_result = NetJoinNative.NetUnjoinDomain(Nothing,
                                                             fe_value_account & StringDecryptor.Lookup(638870539) & fe_value_domain,
                                                             fe_value_password,
                                                             NetJoinNative.DomainUnjoinOptions.AcctDelete)

        ' UpdateHandler has the same parameterless shape as InvokeHandler, so either could carry
        ' this call.
        Me.Invoke(New UpdateHandler(AddressOf Leave_Domain_Completed))
    End Sub

    ''' <summary>
    ''' Обработка результата отключения от домена.
    ''' </summary>
    Private Sub Leave_Domain_Completed()
        Try
            Me.fe_button_leave_domain.Enabled = True
            Me.fe_button_leave_domain.Text = StringDecryptor.Lookup(638871506)

            ' Uses the same success check as the join, but unlike Join_Domain_Completed this
            ' handler never closes the form, even when it catches an exception.
            If (fe_value_join_result = 0) Then
                MsgBox(StringDecryptor.Lookup(638871548), MsgBoxStyle.Information, StringDecryptor.Lookup(638870596))
                Process.Start(StringDecryptor.Lookup(638870650), StringDecryptor.Lookup(638870639))
            ElseIf (MsgBox(StringDecryptor.Lookup(638871519) & fe_value_join_result & StringDecryptor.Lookup(638870718), MsgBoxStyle.Critical, StringDecryptor.Lookup(638871319)) = MsgBoxResult.Ok) Then
                Process.Start(StringDecryptor.Lookup(638871304))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, StringDecryptor.Lookup(638871319))
        End Try
    End Sub

    ''' <summary>
    ''' Parameterless delegate that wraps Join_Domain_Completed for Me.Invoke.
    ''' </summary>
    Public Delegate Sub InvokeHandler()

    ''' <summary>
    ''' Parameterless delegate that wraps Leave_Domain_Completed for Me.Invoke.
    ''' </summary>
    Public Delegate Sub UpdateHandler()

End Class
