' Plain stand-in for WMI's disk query (System.Management), which Mono can't answer: it lists this
' machine's disks from /sys/block, leaving out loop and RAM devices, each with a PNPDeviceID made
' from the disk's name and the serial the kernel reports, if any; a disk on USB gets one starting
' with "USB". Nothing here is shaped to match a registration code.
Namespace System.Management

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)

        Friend Sub New(pnpDeviceId As String)
            properties("PNPDeviceID") = pnpDeviceId
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectSearcher
        ''' <summary>Only the disk query (Win32_DiskDrive) is answered, whatever scope and query say.</summary>
        Public Sub New(scope As String, queryString As String)
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            Dim disks As New List(Of ManagementObject)
            If Not Directory.Exists("/sys/block") Then Return disks
            For Each folder As String In Directory.GetDirectories("/sys/block")
                Dim name As String = Path.GetFileName(folder)
                If name.StartsWith("loop") OrElse name.StartsWith("ram") OrElse name.StartsWith("zram") Then Continue For
                Dim serial As String = ""
                For Each serialFile As String In {folder & "/serial", folder & "/device/serial"}
                    If File.Exists(serialFile) Then serial = File.ReadAllText(serialFile).Trim()
                Next
                Dim onUsb As Boolean = New Mono.Unix.UnixSymbolicLinkInfo(folder).ContentsPath.Contains("/usb")
                disks.Add(New ManagementObject(If(onUsb, "USBSTOR", "SCSI") & "\DISK&" & name.ToUpperInvariant() & "\" & serial.ToUpperInvariant()))
            Next
            Return disks
        End Function
    End Class

End Namespace
