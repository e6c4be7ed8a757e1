' Stand-in for WMI scripting (WbemScripting.SWbemLocator): answers the one query the calculator
' makes, Win32_ComputerSystem, with this machine's DNS domain, or WORKGROUP when it has none.
Namespace WbemScripting
    <ProgId("WbemScripting.SWbemLocator")>
    Public Class SWbemLocator
        Public Function ConnectServer(Optional server As String = ".", Optional [namespace] As String = "root\cimv2") As SWbemServices
            Return New SWbemServices()
        End Function
    End Class

    Public Class SWbemServices
        Public Function ExecQuery(query As String) As IEnumerable
            If Not query.Trim().ToLowerInvariant().EndsWith("from win32_computersystem") Then
                Throw New NotSupportedException("WMI stand-in: only Win32_ComputerSystem can be queried")
            End If
            Dim domain As String = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName
            If String.IsNullOrEmpty(domain) OrElse domain = "(none)" Then domain = "WORKGROUP"
            Return New Win32ComputerSystem() {New Win32ComputerSystem With {.Domain = domain}}
        End Function
    End Class

    Public Class Win32ComputerSystem
        Public Property Domain As String
    End Class
End Namespace
