' Builds a machine code from a disk serial, the first processor ID and a fixed suffix, and a
' registration code that is the MD5 of that machine code plus a constant. The disk serial comes
' from an ATAPI query, with WMI as the fallback when that query is empty or throws. Each WMI
' helper reads only the first instance and returns a fixed marker string on any exception, so a
' machine code is always produced.
Imports System
Imports System.IO.Ports
Imports System.Management
Imports System.Runtime.InteropServices

Public Class zhucexinxi

    ''注册信息。
    Public Function jiqima() As String

        Dim harddiskID As String
        Try
            harddiskID = AtapiDevice.GetHddInfo(0).SerialNumber
            ' An empty ATAPI serial falls back to the WMI physical media serial.
            If harddiskID = "" Then harddiskID = GetDiskID()
        Catch ex As Exception
            harddiskID = GetDiskID()
        End Try
        harddiskID &= GetCpuID()

        harddiskID &= "FUPAN2.0"


        Return harddiskID
    End Function
    Public Function zhucema() As String
        Dim jiqima As String = Me.jiqima()
        Const tianao As String = "REGISTER@TEAM.EXAMPLE"

        ' The same hardware gives the same code, and changing the disk or the CPU changes it.
        Return md5base.MD5(jiqima + tianao)
    End Function


    ''' <summary>
    ''' Returns the first drive's model with spaces removed, or an empty string when no drive is
    ''' listed.
    ''' </summary>
    Public Function GetDiskModel() As String
        Try
            Dim hdid As String = ""
            Dim mc As ManagementClass = New ManagementClass("Win32_DiskDrive")
            Dim moc As ManagementObjectCollection = mc.GetInstances()
            Dim mo As ManagementObject
            For Each mo In moc
                hdid = mo.Properties("Model").Value.ToString
                hdid = hdid.Replace(" ", "")
                Exit For
            Next
            moc = Nothing
            mc = Nothing
            Return hdid
        Catch
            Return "DISKCODE531"
        End Try
    End Function
    Public Function GetDiskID() As String
        Try
            Dim disks As Management.ManagementObjectSearcher
            disks = New Management.ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
            Dim dev As String = ""
            For Each disk As ManagementObject In disks.Get
                ' A missing SerialNumber makes ToString throw, so the catch returns its marker.
                dev = disk.Properties("SerialNumber").Value.ToString
                dev = dev.Replace(" ", "")
                Exit For
            Next
            Return dev
        Catch
            Return "DESKCODE531"
        End Try
    End Function


    Public Function GetCpuID() As String
        Try
            Dim cpuid As String = ""
            Dim cpu As Management.ManagementClass = New Management.ManagementClass("Win32_Processor")
            Dim cpus As Management.ManagementObjectCollection = cpu.GetInstances

            For Each ob As Management.ManagementObject In cpus
                cpuid = ob.Properties("ProcessorId").Value.ToString
                Exit For
            Next
            cpus = Nothing
            cpu = Nothing

            Return cpuid
        Catch
            Return "CPUCODE531"
        End Try
    End Function
End Class
