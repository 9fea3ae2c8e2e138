Imports Microsoft.Win32

''' <summary>
''' The program's settings, as values under HKEY_CURRENT_USER\section.
''' </summary>
Module Dispatcher

    ''' <summary>
    ''' The value named key, or String.Empty where there is none.
    ''' </summary>
    Public Function GetValue(ByVal section As String, ByVal key As String) As Object
        Dim value As Object = Registry.GetValue(Registry.CurrentUser.Name & "\" & section, key, String.Empty)
        If (value Is Nothing) Then
            Return String.Empty
        End If
        Return value
    End Function

    ''' <summary>
    ''' Stores value under key, creating the section where it is missing.
    ''' </summary>
    Public Sub SetValue(ByVal section As String, ByVal key As String, ByVal value As Object)
        Registry.SetValue(Registry.CurrentUser.Name & "\" & section, key, value)
    End Sub

End Module
