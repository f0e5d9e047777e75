''' <summary>
''' The device's unique id, from coredll's GetDeviceUniqueID with MoblMsg's own application data.
''' </summary>
Public Class DeviceID

    Private Declare Function GetDeviceUniqueID Lib "coredll" Alias "GetDeviceUniqueID" _
    (ByVal pbApplicationData As Byte(), ByVal cbApplicationData As Int32, ByVal dwDeviceIDVersion As Int32, _
     ByVal pbDeviceIDOutput As Byte(), ByRef pcbDeviceIDOutput As Int32) As Int32

    ''' <summary>The id as hex text, 40 characters for the device's 20 bytes.</summary>
    Public Shared Function Get_Device_ID() As String
        Dim AppData As Byte() = System.Text.Encoding.ASCII.GetBytes("MoblMsg")
        Dim DeviceOutput(19) As Byte
        Dim SizeOut As Int32 = 20
        GetDeviceUniqueID(AppData, AppData.Length, 1, DeviceOutput, SizeOut)
        Return BitConverter.ToString(DeviceOutput, 0, SizeOut).Replace("-", "")
    End Function

End Class
