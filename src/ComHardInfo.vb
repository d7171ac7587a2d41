' Looks up the Windows device-manager display name of a serial port by calling SetupAPI through
' P/Invoke. get_com_name opens a device information set with the empty class GUID and walks it
' index by index. For each device it reads the friendly name into one reused StringBuilder and
' returns the first name that contains the port name in parentheses. The set handle is released in
' Finally, and an invalid handle, an exception or no match all give an empty string.
Imports System.Text
Imports System.Runtime.InteropServices

Public Class ComHardInfo
    Public Const INVALID_HANDLE_VALUE As Integer = -1
    Public Const DIGCF_PRESENT As Integer = 2
    Const SPDRP_FRIENDLYNAME As Integer = &HC 'FriendlyName (R/W)

    <StructLayout(LayoutKind.Sequential)> _
    Public Class SP_DEVINFO_DATA
        ''' <summary>
        ''' cbSize must match the native structure size for the current process bitness;
        ''' get_com_name sets it before the first enumeration call.
        ''' </summary>
        Public cbSize As Integer
        Public classGuid As Guid
        Public devInst As Integer
        Public reserved As ULong
    End Class


    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetClassDevs", SetLastError:=True)> _
    Public Shared Function SetupDiGetClassDevs(ByRef ClassGuid As Guid, Enumerator As UInteger, HwndParent As IntPtr, Flags As UInteger) As IntPtr
    End Function
    <DllImport("setupapi.dll", EntryPoint:="SetupDiEnumDeviceInfo", SetLastError:=True)> _
    Public Shared Function SetupDiEnumDeviceInfo(lpInfoSet As IntPtr, dwIndex As UInteger, devInfoData As SP_DEVINFO_DATA) As Boolean
    End Function
    <DllImport("setupapi.dll", EntryPoint:="SetupDiGetDeviceRegistryProperty", SetLastError:=True)> _
    Public Shared Function SetupDiGetDeviceRegistryProperty(lpInfoSet As IntPtr, DeviceInfoData As SP_DEVINFO_DATA, [Property] As UInteger, PropertyRegDataType As UInteger, PropertyBuffer As StringBuilder, PropertyBufferSize As UInteger, RequiredSize As IntPtr) As Boolean
    End Function
    <DllImport("setupapi.dll", EntryPoint:="SetupDiDestroyDeviceInfoList", SetLastError:=True)> _
    Public Shared Function SetupDiDestroyDeviceInfoList(lpInfoSet As IntPtr) As Integer
    End Function

    Public Shared Function get_com_name(ByVal comx As String) As String
        Dim h As IntPtr
        Try
            Dim buffer As New StringBuilder(1000)

            Dim structObj As New SP_DEVINFO_DATA()
            ' 28 = 4 + 16 + 4 + 4, the 32-bit layout of the native struct; 32 in a 64-bit process,
            ' where Reserved takes 8 bytes on an 8-byte boundary.
            structObj.cbSize = If(IntPtr.Size = 8, 32, 28)
            structObj.devInst = 0
            structObj.classGuid = Guid.Empty
            structObj.reserved = 0
            Dim g2 As Guid = Guid.Empty
            h = SetupDiGetClassDevs(g2, 0, IntPtr.Zero, 6)

            ' Comparing ToInt64 with -1 detects the failure handle in both 32-bit and 64-bit
            ' processes.
            If h.ToInt64 <> INVALID_HANDLE_VALUE Then
                Dim MemberIndex As UInteger = 0
                ' The index rises by one per device, and the loop ends at the first index for
                ' which SetupDiEnumDeviceInfo returns False.
                While True
                    Dim Success As Boolean = SetupDiEnumDeviceInfo(h, MemberIndex, structObj)

                    If Success Then
                        Dim Regtype As UInteger = 0
                        ' The result of the property read is not checked, and no required size is
                        ' requested, so names are limited to the buffer's 1000-character capacity.
                        SetupDiGetDeviceRegistryProperty(h, structObj, SPDRP_FRIENDLYNAME, Regtype, buffer, CUInt(buffer.Capacity), IntPtr.Zero)

                        ' Searching for "(" & comx & ")" keeps COM3 from matching COM30: "USB
                        ' Serial Port (COM3)" contains "(COM3)", but "(COM30)" does not.
                        If buffer.ToString().IndexOf("(" & comx & ")") > -1 Then
                            Return buffer.ToString
                        End If
                    Else
                        Exit While
                    End If
                    MemberIndex += 1
                End While
            End If
        Catch ex As Exception

        Finally
            ' Finally also runs after the Return inside the loop, so the set is destroyed on a
            ' match as well.
            If h.ToInt64 <> INVALID_HANDLE_VALUE Then
                Call SetupDiDestroyDeviceInfoList(h)
            End If
        End Try
        Return String.Empty
    End Function

End Class
