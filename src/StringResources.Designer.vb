Imports System.Globalization
Imports System.Resources

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0")> _
Friend Module StringResources

    Private resourceMan As Object

    Private resourceCulture As Object

    Friend Function GetResourceManager() As ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            resourceMan = New ResourceManager(StringDecryptor.Lookup(638869801), GetType(StringResources).Assembly)
        End If
        Return CType(resourceMan, ResourceManager)
    End Function

    Friend Function GetCulture() As CultureInfo
        Return CType(resourceCulture, CultureInfo)
    End Function

    Friend Sub SetCulture(ByVal value As Object)
        resourceCulture = value
    End Sub

    Friend Function GetStringResource() As String
        Return GetResourceManager().GetString(StringDecryptor.Lookup(638869834), CType(resourceCulture, CultureInfo))
    End Function
End Module
