' Stand-in for the ATA disk device query. The ATA device cannot be reached here, so every drive
' is reported missing and zhucexinxi.jiqima takes its own fallback.
Public Class AtapiDevice
    Public Structure HardDiskInfo
        Public SerialNumber As String
    End Structure

    Public Shared Function GetHddInfo(ByVal driveIndex As Byte) As HardDiskInfo
        Throw New NotSupportedException("No ATA drive " & driveIndex & " can be reached.")
    End Function
End Class
