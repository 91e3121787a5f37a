' Reads a drive's volume serial number through the Win32 GetVolumeInformation call and returns it
' as a decimal string. GetVolumeSerial turns a drive letter into a root path and gives the call
' 256-character buffers for the volume label and file system name. It discards both buffers and
' the returned status, and keeps only the serial.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Imports System.Text
Public Class GetVolum
    Private Declare Function GetVolumeInformation Lib "kernel32.dll" _
        Alias "GetVolumeInformation" (ByVal PathName As String, _
                                       ByVal VolumeNameBuffer As System.Text.StringBuilder, _
                                       ByVal VolumeNameSize As UInt32, _
                                       ByRef VolumeSerialNumber As UInt32, _
                                       ByRef MaximumComponentLength As UInt32, _
                                       ByRef FileSystemFlags As UInt32, _
                                       ByVal FileSystemNameBuffer As System.Text.StringBuilder, _
                                       ByVal FileSystemNameSize As UInt32) As Long
    Public Function GetVolumeSerial(ByVal strDriveLetter As String) As String
        '  This function accepts a drive letter as a parameter
        '  and returns the hard disk volume serial number
        Dim strVolName As StringBuilder
        Dim strFileSysName As StringBuilder

        Dim rc As Long
        Dim ser As UInt32 = 0
        Dim maxlen As UInt32 = 0
        Dim flags As UInt32 = 0

        strVolName = New StringBuilder(256)
        strFileSysName = New StringBuilder(256)

        ' The call expects a root directory, so "C" becomes "C:\", and an argument of "C:" would
        ' become "C::\".
        strDriveLetter = strDriveLetter + ":\"

        Try
            ' The status in rc is never checked, and a missing entry point is swallowed, so on
            ' either failure ser keeps its initial 0 and the method returns "0" instead of
            ' throwing.
            rc = GetVolumeInformation(strDriveLetter, strVolName, CType(strVolName.Capacity, UInteger),
                                       ser, maxlen, flags, strFileSysName, CType(strFileSysName.Capacity, UInteger))
        Catch ex As EntryPointNotFoundException
        End Try

        Return Convert.ToString(ser)
    End Function

End Class
