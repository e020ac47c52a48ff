' Stand-in for WMI's scripting object (ProgId "WbemScripting.SWbemLocator"), which this machine
' can't have. ConnectServer gives a service whose ExecQuery answers "SELECT * FROM class" for the
' three classes that SystemInfoWMI reads, Win32_ComputerSystem, Win32_OperatingSystem and
' Win32_Processor, with what this machine tells of itself in /proc, /sys/class/dmi/id,
' /etc/os-release and Environment.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace WbemScripting

    <ProgId("WbemScripting.SWbemLocator")>
    Public Class SWbemLocator
        Public Function ConnectServer(strServer As String, strNamespace As String) As SWbemServices
            Return New SWbemServices
        End Function
    End Class

    Public Class SWbemServices
        Public Function ExecQuery(strQuery As String) As Object()
            Select Case Regex.Match(strQuery, "\bFROM\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value.ToLowerInvariant()
                Case "win32_computersystem" : Return {New Win32_ComputerSystem}
                Case "win32_operatingsystem" : Return {New Win32_OperatingSystem}
                Case "win32_processor" : Return {New Win32_Processor}
            End Select
            Throw New COMException("Invalid class", &H80041010)
        End Function

        ''' <summary>The file's text, trimmed, or "" where this machine has no such file.</summary>
        Friend Shared Function ReadText(path As String) As String
            Return If(File.Exists(path), File.ReadAllText(path).Trim(), "")
        End Function

        ''' <summary>Every value of a "name : value" line of /proc/cpuinfo, one for each processor.</summary>
        Friend Shared Function CpuInfo(name As String) As String()
            Return Regex.Matches(ReadText("/proc/cpuinfo"), "^" & name & "\s*:\s*(.*)$", RegexOptions.Multiline).
                Cast(Of Match).Select(Function(m) m.Groups(1).Value.Trim()).ToArray()
        End Function
    End Class

    Public Class Win32_ComputerSystem
        Public ReadOnly Property Name As String = Environment.MachineName
        Public ReadOnly Property Manufacturer As String = SWbemServices.ReadText("/sys/class/dmi/id/sys_vendor")
        Public ReadOnly Property Model As String = SWbemServices.ReadText("/sys/class/dmi/id/product_name")
        Public ReadOnly Property SystemType As String = If(Environment.Is64BitOperatingSystem, "x64-based PC", "X86-based PC")
        ''' <summary>Bytes, from MemTotal (kB) in /proc/meminfo.</summary>
        Public ReadOnly Property TotalPhysicalMemory As String =
            (CLng(Regex.Match(SWbemServices.ReadText("/proc/meminfo"), "MemTotal:\s*(\d+)").Groups(1).Value) * 1024).ToString()
    End Class

    Public Class Win32_OperatingSystem
        Public ReadOnly Property Caption As String =
            Regex.Match(SWbemServices.ReadText("/etc/os-release"), "^PRETTY_NAME=""?([^""\n]*)", RegexOptions.Multiline).Groups(1).Value
        Public ReadOnly Property Version As String = SWbemServices.ReadText("/proc/sys/kernel/osrelease")
        Public ReadOnly Property WindowsDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
    End Class

    Public Class Win32_Processor
        Public ReadOnly Property Name As String = SWbemServices.CpuInfo("model name").FirstOrDefault()
        ''' <summary>Distinct cores of the processors; where /proc/cpuinfo names none, the processors.</summary>
        Public ReadOnly Property NumberOfCores As String = CountCores()
        Public ReadOnly Property NumberOfLogicalProcessors As String = SWbemServices.CpuInfo("processor").Length.ToString()
        ''' <summary>MHz: the highest frequency that cpufreq gives, else the fastest "cpu MHz".</summary>
        Public ReadOnly Property MaxClockSpeed As String = MaxMegahertz()

        Private Shared Function CountCores() As String
            Dim cores = SWbemServices.CpuInfo("core id")
            Dim sockets = SWbemServices.CpuInfo("physical id")
            If cores.Length = 0 Then Return SWbemServices.CpuInfo("processor").Length.ToString()
            Return cores.Select(Function(c, i) If(i < sockets.Length, sockets(i), "") & "/" & c).Distinct().Count().ToString()
        End Function

        Private Shared Function MaxMegahertz() As String
            Dim kilohertz = SWbemServices.ReadText("/sys/devices/system/cpu/cpu0/cpufreq/cpuinfo_max_freq")
            If kilohertz <> "" Then Return (CLng(kilohertz) \ 1000).ToString()
            Return SWbemServices.CpuInfo("cpu MHz").Select(Function(m) Math.Round(Double.Parse(m, Globalization.CultureInfo.InvariantCulture))).DefaultIfEmpty(0).Max().ToString()
        End Function
    End Class

End Namespace
