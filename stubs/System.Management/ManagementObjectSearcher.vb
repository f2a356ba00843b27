' Stand-in for the framework's System.Management (WMI) on this machine, where Mono has no WMI.
' It keeps only what the program calls: New ManagementObjectSearcher(scope, query), Get(), the
' enumeration of the result, ManagementObject's default Item(name) and the Dispose of both. It
' answers the query "SELECT * FROM Win32_SerialPort" with the machine's USB serial ports, read
' from sysfs, plus the ports named in the environment variable WMI_SERIAL_PORTS
' (DEVICEPATH=PNPDEVICEID[;DEVICEPATH=PNPDEVICEID...]), e.g.
' /tmp/ttyPANEL=USB\VID_26BC&PID_000F\0001. Each result has DeviceID (the device path,
' e.g. /dev/ttyUSB0) and PNPDeviceID (USB\VID_xxxx&PID_xxxx\serial).

Public Class ManagementObjectSearcher

    Private Query As String

    Public Sub New(scope As String, queryString As String)
        Query = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim Porte As New List(Of ManagementObject)

        If Query.ToUpper.Contains("WIN32_SERIALPORT") Then

            ' ---- PORTE USB DELLA MACCHINA ----
            If IO.Directory.Exists("/sys/class/tty") Then
                For Each Tty As String In IO.Directory.GetFileSystemEntries("/sys/class/tty")
                    If IO.Directory.Exists(Tty & "/device") = False Then Continue For
                    ' The device link leads into the USB interface; the USB device holding
                    ' idVendor and idProduct is one of its parents.
                    Dim Cartella As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(realpath(Tty & "/device", IntPtr.Zero))
                    While Cartella.Length > 1 AndAlso IO.File.Exists(Cartella & "/idVendor") = False
                        Cartella = Cartella.Substring(0, Cartella.LastIndexOf("/"c))
                    End While
                    If Cartella.Length <= 1 Then Continue For
                    Dim Seriale As String = ""
                    If IO.File.Exists(Cartella & "/serial") Then Seriale = IO.File.ReadAllText(Cartella & "/serial").Trim
                    Porte.Add(New ManagementObject("/dev/" & IO.Path.GetFileName(Tty),
                        "USB\VID_" & IO.File.ReadAllText(Cartella & "/idVendor").Trim.ToUpper &
                        "&PID_" & IO.File.ReadAllText(Cartella & "/idProduct").Trim.ToUpper & "\" & Seriale))
                Next
            End If

            ' ---- PORTE DICHIARATE NELL'AMBIENTE ----
            Dim Elenco As String = Environment.GetEnvironmentVariable("WMI_SERIAL_PORTS")
            If Elenco IsNot Nothing Then
                For Each Voce As String In Elenco.Split(";"c)
                    If Voce.Contains("=") Then Porte.Add(New ManagementObject(Voce.Substring(0, Voce.IndexOf("=")), Voce.Substring(Voce.IndexOf("=") + 1)))
                Next
            End If

        End If

        Return New ManagementObjectCollection(Porte)
    End Function

    ' Follows the sysfs links (the result is malloc'ed by libc and left to the process).
    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function realpath(path As String, resolved As IntPtr) As IntPtr
    End Function

End Class

Public Class ManagementObjectCollection
    Implements IEnumerable, IDisposable

    Private Elementi As List(Of ManagementObject)

    Friend Sub New(Oggetti As List(Of ManagementObject))
        Elementi = Oggetti
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Elementi.GetEnumerator()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

Public Class ManagementObject
    Implements IDisposable

    Private Proprieta As New Dictionary(Of String, Object)

    Friend Sub New(DeviceID As String, PNPDeviceID As String)
        Proprieta("DeviceID") = DeviceID
        Proprieta("PNPDeviceID") = PNPDeviceID
    End Sub

    Default Public ReadOnly Property Item(propertyName As String) As Object
        Get
            Return Proprieta(propertyName)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class
