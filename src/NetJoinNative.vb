Imports System.Runtime.InteropServices

Module NetJoinNative

    ''' <summary>
    ''' Joins a computer to a specified domain by submitting the
    ''' information using a secure channel.
    ''' </summary>
    <DllImport("netapi32.dll", CharSet:=CharSet.Unicode)>
    Public Function NetJoinDomain(ByVal lpServer As String,
        ByVal lpDomain As String,
        ByVal lpAccountOU As String,
        ByVal lpAccount As String,
        ByVal lpPassword As String,
        ByVal fJoinOptions As DomainJoinOptions) As Integer
    End Function

    ''' <summary>
    ''' Returns a status code where zero means success; strings are marshaled as UTF-16.
    ''' </summary>
    <DllImport("netapi32.dll", CharSet:=CharSet.Unicode)>
    Public Function NetUnjoinDomain(ByVal lpServer As String,
        ByVal lpAccount As String,
        ByVal lpPassword As String,
        ByVal fUnjoinOptions As DomainUnjoinOptions) As Integer
    End Function

    ''' <summary>
    ''' Ansi marshaling binds to SetComputerNameExA, so the name travels as ANSI bytes. A zero
    ''' return means failure; SetLastError lets the caller read Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="SetComputerNameEx", CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Function SetComputerNameEx(ByVal NameType As ComputerNameFormat,
        <MarshalAs(UnmanagedType.LPStr)>
        ByVal lpBuffer As String) As Integer
    End Function

    ''' <summary>
    ''' Flags of NetJoinDomain, with the Windows API's values.
    ''' </summary>
    Public Enum DomainJoinOptions
        JoinDomain = &H1
        AcctCreate = &H2
        DomainJoinIfJoined = &H20
    End Enum

    ''' <summary>
    ''' Flags of NetUnjoinDomain, with the Windows API's values.
    ''' </summary>
    Public Enum DomainUnjoinOptions
        AcctDelete = &H4
    End Enum

    ''' <summary>
    ''' The name types of SetComputerNameEx, with the Windows API's values.
    ''' </summary>
    Public Enum ComputerNameFormat
        ComputerNamePhysicalDnsHostname = 5
    End Enum

End Module
