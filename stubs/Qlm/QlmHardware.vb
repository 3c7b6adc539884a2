' Stand-in for QlmLicenseLib.QlmHardware of the QLM licence library (no registry serves it; see
' README): facts about this computer that make up a computer ID. Only the members the add-in
' calls are here; they read the running system (Linux under Mono).
Imports System.IO
Imports System.Windows.Forms

Namespace QlmLicenseLib

    Public Class QlmHardware

        ''' <summary>Returns the user name; userDetail gets it with its domain, as DOMAIN\user.</summary>
        Public Function GetLoggedInUser(ByRef userDetail As String) As String
            userDetail = Environment.UserDomainName & "\" & Environment.UserName
            Return Environment.UserName
        End Function

        Public Function GetMachineName() As String
            Return Environment.MachineName
        End Function

        ''' <summary>The system's machine id (/etc/machine-id), else the machine name.</summary>
        Public Function GetUniqueSystemIdentifier2() As String
            For Each idFile In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                Dim id As String = ReadTrimmed(idFile)
                If id <> String.Empty Then Return id
            Next
            Return Environment.MachineName
        End Function

        ''' <summary>The user's identity in a terminal-server session; empty elsewhere.</summary>
        Public Function GetTerminalServerUniqueIdentifier() As String
            If RunningOnTerminalServer() Then Return Environment.UserDomainName & "\" & Environment.UserName
            Return String.Empty
        End Function

        ''' <summary>True when the firmware names a hypervisor's vendor or the CPU reports one.</summary>
        Public Function RunningOnVM() As Boolean
            Dim firmware As String = (ReadTrimmed("/sys/class/dmi/id/sys_vendor") & " " & ReadTrimmed("/sys/class/dmi/id/product_name")).ToLowerInvariant()
            For Each vendor In {"vmware", "virtualbox", "innotek", "qemu", "kvm", "xen", "microsoft corporation virtual", "parallels", "bochs"}
                If firmware.Contains(vendor) Then Return True
            Next
            Dim cpuFlags As String = ReadTrimmed("/proc/cpuinfo")
            Return cpuFlags.Contains(" hypervisor")
        End Function

        Public Function RunningOnTerminalServer() As Boolean
            Return SystemInformation.TerminalServerSession
        End Function

        Private Shared Function ReadTrimmed(file As String) As String
            Try
                If IO.File.Exists(file) Then Return IO.File.ReadAllText(file).Trim()
            Catch
            End Try
            Return String.Empty
        End Function

    End Class

End Namespace
