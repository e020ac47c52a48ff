''' <summary>
''' The PC's details that the feedback message and MainForm.GetSystemInfo report, as text. They are
''' read once, when the object is made, from WMI's Win32_ComputerSystem, Win32_OperatingSystem and
''' Win32_Processor through WMI's scripting object.
''' </summary>
Public Class SystemInfoWMI
    Public ReadOnly Property ComputerName As String
    Public ReadOnly Property Manufacturer As String
    Public ReadOnly Property Model As String
    Public ReadOnly Property OsName As String
    Public ReadOnly Property OsVersion As String
    Public ReadOnly Property SystemType As String
    Public ReadOnly Property CPUName As String
    Public ReadOnly Property NumberOfCores As String
    Public ReadOnly Property NumberOfLogicalProcessors As String
    ''' <summary>GHz; WMI gives MHz.</summary>
    Public ReadOnly Property MaxClockSpeed As String
    ''' <summary>MB; WMI gives bytes.</summary>
    Public ReadOnly Property TotalPhysicalMemory As String
    Public ReadOnly Property WindowsDirectory As String

    Public Sub New()
        Dim wmi As Object = CreateObject("WbemScripting.SWbemLocator").ConnectServer(".", "root\cimv2")
        For Each computer In wmi.ExecQuery("SELECT * FROM Win32_ComputerSystem")
            ComputerName = computer.Name
            Manufacturer = computer.Manufacturer
            Model = computer.Model
            SystemType = computer.SystemType
            TotalPhysicalMemory = CStr(Math.Round(CDbl(computer.TotalPhysicalMemory) / 1024 / 1024))
        Next
        For Each os In wmi.ExecQuery("SELECT * FROM Win32_OperatingSystem")
            OsName = os.Caption
            OsVersion = os.Version
            WindowsDirectory = os.WindowsDirectory
        Next
        For Each cpu In wmi.ExecQuery("SELECT * FROM Win32_Processor")
            CPUName = cpu.Name
            NumberOfCores = cpu.NumberOfCores
            NumberOfLogicalProcessors = cpu.NumberOfLogicalProcessors
            MaxClockSpeed = (CDbl(cpu.MaxClockSpeed) / 1000).ToString("0.00")
        Next
    End Sub
End Class
