''' <summary>
''' A webcam that Windows lists as present: its name (SPDRP_DEVICEDESC) and its device class.
''' </summary>
Public Class Device

    Public Property Name As String
    Public Property ClassGuid As Guid

    ' The Image and Camera device classes, where Windows puts webcams.
    Private Shared ReadOnly WebcamClasses As Guid() = {
        New Guid("6BDD1FC6-810F-11D0-BEC7-08002BE2092F"),
        New Guid("CA3E7AB9-B4C3-4AE6-8251-579EF933890F")}

    ''' <summary>
    ''' The webcams present now, disabled ones included, through SetupAPI (Windows only).
    ''' </summary>
    Public Shared Function GetWorkingDevices() As List(Of Device)
        Dim devices As New List(Of Device)
        For Each classGuid As Guid In WebcamClasses
            DeviceHelper.ForEachPresentDevice(classGuid,
                Function(deviceInfoSet, deviceInfoData, name)
                    devices.Add(New Device With {.Name = name, .ClassGuid = classGuid})
                    Return False
                End Function)
        Next
        Return devices
    End Function
End Class
