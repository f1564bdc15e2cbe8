Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

''' <summary>An id of this machine made from the parts the flags name, as Mono on Linux reads them
''' (/proc and /sys, the network interfaces). A part that can't be read adds nothing.</summary>
Public NotInheritable Class HardwareIdProvider

    Public Shared Function GetHardwareID(cpu As Boolean, bios As Boolean, baseBoard As Boolean, disk As Boolean, mac As Boolean, video As Boolean) As String
        Dim parts As New List(Of String)
        If cpu Then parts.Add("cpu:" & CpuId())
        If bios Then parts.Add("bios:" & ReadAll("/sys/class/dmi/id/", "bios_vendor", "bios_version", "bios_date"))
        If baseBoard Then parts.Add("board:" & ReadAll("/sys/class/dmi/id/", "board_vendor", "board_name", "board_version"))
        If disk Then parts.Add("disk:" & DiskId())
        If mac Then parts.Add("mac:" & MacId())
        If video Then parts.Add("video:" & String.Join(";", Dirs("/sys/class/drm", "card*").Select(Function(d) ReadAll(d & "/device/", "vendor", "device"))))
        Using sha = SHA256.Create()
            Dim hash = sha.ComputeHash(Encoding.UTF8.GetBytes(String.Join("|", parts)))
            Dim hex = String.Concat(hash.Take(16).Select(Function(b) b.ToString("X2")))
            Return String.Join("-", Enumerable.Range(0, 8).Select(Function(i) hex.Substring(i * 4, 4)))
        End Using
    End Function

    ''' <summary>The first processor's identifying lines (x86 and Arm names).</summary>
    Private Shared Function CpuId() As String
        Dim keys = {"vendor_id", "cpu family", "model", "model name", "stepping", "CPU implementer", "CPU architecture", "CPU variant", "CPU part", "CPU revision"}
        If Not File.Exists("/proc/cpuinfo") Then Return ""
        Dim first = File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
        If first Is Nothing Then Return ""
        Return String.Join(";", first.Split(ChrW(10)).Where(Function(l) keys.Contains(l.Split(":"c)(0).Trim())).Select(Function(l) l.Trim()))
    End Function

    ''' <summary>Name, serial, vendor and model of each real disk (no loop, RAM or mapper devices).</summary>
    Private Shared Function DiskId() As String
        Dim virt = {"loop", "ram", "zram", "dm-", "md", "sr", "nbd"}
        Return String.Join(";", Dirs("/sys/block", "*").Where(Function(d) Not virt.Any(Function(v) Path.GetFileName(d).StartsWith(v))).
            Select(Function(d) Path.GetFileName(d) & "," & ReadAll(d & "/", "serial", "device/serial", "device/vendor", "device/model")))
    End Function

    ''' <summary>The address of the first working network interface by name (not the loopback).</summary>
    Private Shared Function MacId() As String
        Try
            Dim nic = NetworkInterface.GetAllNetworkInterfaces().
                Where(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso n.OperationalStatus = OperationalStatus.Up AndAlso n.GetPhysicalAddress().GetAddressBytes().Length > 0).
                OrderBy(Function(n) n.Name).FirstOrDefault()
            Return If(nic Is Nothing, "", nic.GetPhysicalAddress().ToString())
        Catch ex As NetworkInformationException
            Return ""
        End Try
    End Function

    Private Shared Function Dirs(folder As String, pattern As String) As IEnumerable(Of String)
        If Not Directory.Exists(folder) Then Return Enumerable.Empty(Of String)()
        Return Directory.GetFileSystemEntries(folder, pattern).OrderBy(Function(d) d)
    End Function

    ''' <summary>The readable files of folder joined; a file that is missing or refused is left out.</summary>
    Private Shared Function ReadAll(folder As String, ParamArray names As String()) As String
        Return String.Join(",", names.Select(Function(n)
                                                 Try
                                                     Return File.ReadAllText(folder & n).Trim()
                                                 Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                                                     Return ""
                                                 End Try
                                             End Function))
    End Function

End Class
