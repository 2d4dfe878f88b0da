Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Switches a webcam's driver on or off through Windows' SetupAPI, and walks the present devices
''' of a device class for Device. setupapi.dll exists on Windows only.
''' </summary>
Public Class DeviceHelper

    ''' <summary>
    ''' With DIGCF_PRESENT, SetupDiGetClassDevs lists only the devices attached now, not every
    ''' device ever installed in the class.
    ''' </summary>
    Private Const DIGCF_PRESENT As Integer = &H2
    Private Const SPDRP_DEVICEDESC As Integer = &H0
    ''' <summary>
    ''' The same code goes into the params header and into SetupDiCallClassInstaller; the two must
    ''' match for the property change to run.
    ''' </summary>
    Private Const DIF_PROPERTYCHANGE As Integer = &H12
    Private Const DICS_ENABLE As Integer = 1
    Private Const DICS_DISABLE As Integer = 2
    ''' <summary>
    ''' With global scope the change applies to all hardware profiles, so HwProfile is left at 0.
    ''' </summary>
    Private Const DICS_FLAG_GLOBAL As Integer = 1
    ''' <summary>
    ''' SetupDiGetClassDevs reports failure with a handle of -1, not zero, so the check compares
    ''' against this value.
    ''' </summary>
    Private Shared ReadOnly INVALID_HANDLE_VALUE As New IntPtr(-1)

    ''' <summary>
    ''' Sequential layout keeps the field order of the native structure, and cbSize must be set
    ''' before enumeration, or the call fails.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Friend Structure SP_DEVINFO_DATA
        Public cbSize As Integer
        Public ClassGuid As Guid
        Public DevInst As Integer
        Public Reserved As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure SP_CLASSINSTALL_HEADER
        Public cbSize As Integer
        Public InstallFunction As Integer
    End Structure

    ''' <summary>
    ''' The header comes first so the native side can read the structure as a header, then as
    ''' property-change params.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure SP_PROPCHANGE_PARAMS
        Public ClassInstallHeader As SP_CLASSINSTALL_HEADER
        Public StateChange As Integer
        Public Scope As Integer
        Public HwProfile As Integer
    End Structure

    Private Declare Unicode Function SetupDiGetClassDevs Lib "setupapi.dll" Alias "SetupDiGetClassDevsW" (ByRef ClassGuid As Guid, ByVal Enumerator As IntPtr, ByVal hwndParent As IntPtr, ByVal Flags As Integer) As IntPtr
    Private Declare Function SetupDiEnumDeviceInfo Lib "setupapi.dll" (ByVal DeviceInfoSet As IntPtr, ByVal MemberIndex As Integer, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean
    Private Declare Unicode Function SetupDiGetDeviceRegistryProperty Lib "setupapi.dll" Alias "SetupDiGetDeviceRegistryPropertyW" (ByVal DeviceInfoSet As IntPtr, ByRef DeviceInfoData As SP_DEVINFO_DATA, ByVal [Property] As Integer, ByRef PropertyRegDataType As Integer, ByVal PropertyBuffer As Byte(), ByVal PropertyBufferSize As Integer, ByRef RequiredSize As Integer) As Boolean
    Private Declare Unicode Function SetupDiSetClassInstallParams Lib "setupapi.dll" Alias "SetupDiSetClassInstallParamsW" (ByVal DeviceInfoSet As IntPtr, ByRef DeviceInfoData As SP_DEVINFO_DATA, ByRef ClassInstallParams As SP_PROPCHANGE_PARAMS, ByVal ClassInstallParamsSize As Integer) As Boolean
    Private Declare Function SetupDiCallClassInstaller Lib "setupapi.dll" (ByVal InstallFunction As Integer, ByVal DeviceInfoSet As IntPtr, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean
    Private Declare Function SetupDiDestroyDeviceInfoList Lib "setupapi.dll" (ByVal DeviceInfoSet As IntPtr) As Boolean

    ''' <summary>
    ''' Switches the present device of classGuid whose description is deviceName on (enable) or
    ''' off. Throws when no such device is present or Windows refuses the change.
    ''' </summary>
    Public Shared Sub SetDeviceEnabled(classGuid As Guid, deviceName As String, enable As Boolean)
        Dim found As Boolean = False
        ' The callback runs inside the walk, so the handle and device data it gets are still
        ' valid. Returning True stops the walk at the first matching name, so a second device with
        ' the same name is left as it is.
        ForEachPresentDevice(classGuid,
            Function(deviceInfoSet, deviceInfoData, name)
                If name <> deviceName Then Return False
                Dim params As New SP_PROPCHANGE_PARAMS
                ' The header's cbSize holds the size of the header alone, while the call below
                ' passes the size of the whole structure.
                params.ClassInstallHeader.cbSize = Marshal.SizeOf(GetType(SP_CLASSINSTALL_HEADER))
                params.ClassInstallHeader.InstallFunction = DIF_PROPERTYCHANGE
                params.StateChange = If(enable, DICS_ENABLE, DICS_DISABLE)
                params.Scope = DICS_FLAG_GLOBAL
                ' OrElse runs the class installer only after its params were stored. Declare sets
                ' SetLastError, so Win32Exception reads the error code of whichever call failed.
                If Not SetupDiSetClassInstallParams(deviceInfoSet, deviceInfoData, params, Marshal.SizeOf(params)) OrElse
                   Not SetupDiCallClassInstaller(DIF_PROPERTYCHANGE, deviceInfoSet, deviceInfoData) Then
                    ' The exception leaves through ForEachPresentDevice's Finally, so the device
                    ' list is still freed.
                    Throw New Win32Exception()
                End If
                found = True
                Return True
            End Function)
        ' This is reached when the walk ends without a match, including when the class has no
        ' present devices.
        If Not found Then Throw New ArgumentException("No present device of this class is named " & deviceName, NameOf(deviceName))
    End Sub

    ''' <summary>
    ''' Calls visit with each device of classGuid that SetupDiGetClassDevs lists as present, and
    ''' its SPDRP_DEVICEDESC, until visit returns True; then frees the list.
    ''' </summary>
    Friend Shared Sub ForEachPresentDevice(classGuid As Guid, visit As Func(Of IntPtr, SP_DEVINFO_DATA, String, Boolean))
        Dim deviceInfoSet As IntPtr = SetupDiGetClassDevs(classGuid, IntPtr.Zero, IntPtr.Zero, DIGCF_PRESENT)
        If deviceInfoSet = INVALID_HANDLE_VALUE Then Throw New Win32Exception()
        Try
            Dim deviceInfoData As New SP_DEVINFO_DATA
            ' cbSize is set once; each enumeration call refills the other fields of the same
            ' structure.
            deviceInfoData.cbSize = Marshal.SizeOf(deviceInfoData)
            Dim index As Integer = 0
            ' Any False from the enumeration ends the loop, whether at the end of the list or on
            ' an error.
            While SetupDiEnumDeviceInfo(deviceInfoSet, index, deviceInfoData)
                ' 1024 bytes hold 512 UTF-16 characters. A longer description makes the call fail,
                ' and the device is then passed with an empty name.
                Dim buffer(1023) As Byte
                Dim requiredSize As Integer
                Dim name As String = ""
                If SetupDiGetDeviceRegistryProperty(deviceInfoSet, deviceInfoData, SPDRP_DEVICEDESC, 0, buffer, buffer.Length, requiredSize) Then
                    ' requiredSize counts bytes, including the closing null. For "Cam" it is 8: 3
                    ' characters of 2 bytes each, plus the null, which TrimEnd removes.
                    name = Encoding.Unicode.GetString(buffer, 0, requiredSize).TrimEnd(ChrW(0))
                End If
                If visit(deviceInfoSet, deviceInfoData, name) Then Exit While
                index += 1
            End While
        Finally
            ' This runs both on an early exit and when visit throws.
            SetupDiDestroyDeviceInfoList(deviceInfoSet)
        End Try
    End Sub
End Class
