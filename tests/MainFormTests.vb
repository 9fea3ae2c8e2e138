Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The four jobs, through MainForm's buttons as a user clicks them. Run through `make test`: in a
''' UTS namespace of their own, in no domain, with stubs/ on the paths, under Xvfb, and with a HOME
''' of their own for the settings.
''' </summary>
Public Class MainFormTests

    Private Shared ReadOnly Section As String = StringDecryptor.Lookup(638870981)
    Private Shared ReadOnly PasswordKey As String = StringDecryptor.Lookup(638871017)

    <DllImport("libc")>
    Private Shared Function setdomainname(name As String, length As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Runs job with the namespace's domain name set, and clears it after. The name must be empty
    ''' first: only a namespace of the tests' own has it so, and the machine's stays untouched.
    ''' </summary>
    Private Shared Sub InDomain(job As Action)
        Assert.Equal(String.Empty, IPGlobalProperties.GetIPGlobalProperties().DomainName)
        Assert.Equal(0, setdomainname("corp.example", New IntPtr(12)))
        Try
            job()
        Finally
            setdomainname(String.Empty, IntPtr.Zero)
        End Try
    End Sub

    ''' <summary>
    ''' Shows main, clicks button and hands each window that opens after it to answer, once, until
    ''' none has opened for a second; returns their captions in the order they opened.
    ''' </summary>
    Private Shared Function Click(main As MainForm, button As Button, answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim quietAfter As DateTime = DateTime.Now.AddSeconds(1)

        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If window IsNot main AndAlso window.Visible AndAlso answered.Add(window) Then
                                               seen.Add(window.Text)
                                               ' Answered after the tick, whose timer stays still until it returns.
                                               window.BeginInvoke(answer, window)
                                               quietAfter = DateTime.Now.AddSeconds(1)
                                           End If
                                       Next
                                   End Sub
            main.Show()
            timer.Start()
            button.PerformClick()
            Do While DateTime.Now < quietAfter
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
        End Using
        Return seen
    End Function

    ''' <summary>
    ''' Presses the window's OK.
    ''' </summary>
    Private Shared Sub Accept(window As Form)
        window.AcceptButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Saves the settings through the dialog that MainForm's fourth button opens.
    ''' </summary>
    Private Shared Sub SaveSettings(password As String)
        Using main As New MainForm()
            Click(main, main.fe_button_settings,
                  Sub(window)
                      Dim settings = DirectCast(window, SettingsForm)
                      settings.DomainTextBox.Text = "corp.example"
                      settings.OUPathTextBox.Text = "OU=Desks"
                      settings.AccountTextBox.Text = "admin"
                      settings.PasswordTextBox.Text = password
                      Accept(window)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_AreStoredAsJoinReadsThem()
        SaveSettings("s3cret")
        Assert.Equal("corp.example", CStr(Dispatcher.GetValue(Section, StringDecryptor.Lookup(638871031))))
        Assert.Equal("s3cret", New StringDecryptor2().Decrypt(CStr(Dispatcher.GetValue(Section, PasswordKey)), String.Empty))

        ' Opened again, the dialog shows what was saved; an emptied password box is stored empty.
        Dim shown As String = Nothing
        Using main As New MainForm()
            Click(main, main.fe_button_settings,
                  Sub(window)
                      Dim settings = DirectCast(window, SettingsForm)
                      shown = settings.DomainTextBox.Text & " " & settings.PasswordTextBox.Text
                      settings.PasswordTextBox.Text = String.Empty
                      Accept(window)
                  End Sub)
        End Using
        Assert.Equal("corp.example s3cret", shown)
        Assert.Equal(String.Empty, CStr(Dispatcher.GetValue(Section, PasswordKey)))
    End Sub

    <Fact>
    Public Sub Rename_InNoDomain_SetsTheTypedName()
        Dim shown As String = Nothing
        Using main As New MainForm()
            Dim seen = Click(main, main.fe_button_rename_computer,
                             Sub(window)
                                 Dim dialog = TryCast(window, HostNameForm)
                                 If dialog IsNot Nothing Then
                                     shown = dialog.HostNameTextBox.Text
                                     dialog.HostNameTextBox.Text = "desk-42"
                                 End If
                                 Accept(window)
                             End Sub)
            Assert.Equal({"New Computer Name", "Restart Suggested"}, seen)
            Assert.Equal(IPGlobalProperties.GetIPGlobalProperties().HostName, shown)

            seen = Click(main, main.fe_button_rename_computer,
                         Sub(window)
                             Dim dialog = TryCast(window, HostNameForm)
                             If dialog IsNot Nothing Then dialog.HostNameTextBox.Text = String.Empty
                             Accept(window)
                         End Sub)
            Assert.Equal({"New Computer Name", "SetComputerNameEx returned False"}, seen)
        End Using
    End Sub

    <Fact>
    Public Sub Rename_InDomain_WarnsAndOpensNoDialog()
        InDomain(Sub()
                     Using main As New MainForm()
                         Assert.Equal({StringDecryptor.Lookup(638870908)}, Click(main, main.fe_button_rename_computer, AddressOf Accept))
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub Join_WithSavedSettings_Succeeds()
        SaveSettings("s3cret")
        Using main As New MainForm()
            Assert.Equal({StringDecryptor.Lookup(638870596)}, Click(main, main.fe_button_join_domain, AddressOf Accept))
        End Using
    End Sub

    <Fact>
    Public Sub Join_WithoutPassword_ShowsTheErrorOnce()
        SaveSettings(String.Empty)
        Using main As New MainForm()
            Assert.Equal({StringDecryptor.Lookup(638871319)}, Click(main, main.fe_button_join_domain, AddressOf Accept))
        End Using
    End Sub

    <Fact>
    Public Sub Leave_InNoDomain_WarnsAndKeepsTheButton()
        Using main As New MainForm()
            Assert.Equal({StringDecryptor.Lookup(638870908)}, Click(main, main.fe_button_leave_domain, AddressOf Accept))
            Assert.True(main.fe_button_leave_domain.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Leave_InDomain_Succeeds()
        SaveSettings("s3cret")
        InDomain(Sub()
                     Using main As New MainForm()
                         Assert.Equal({StringDecryptor.Lookup(638870596)}, Click(main, main.fe_button_leave_domain, AddressOf Accept))
                     End Using
                 End Sub)
    End Sub

End Class
