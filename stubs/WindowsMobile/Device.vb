' Stand-in, not the device: keeps the phone's state as plain text files in a folder
' device/ beside this assembly (see README.md).
Friend Module Device

    Private ReadOnly mLock As New Object

    Friend Function DevicePath(ByVal name As String) As String
        Dim vPath As String = Path.Combine(Path.GetDirectoryName(GetType(Device).Assembly.Location), "device", name)
        Directory.CreateDirectory(Path.GetDirectoryName(vPath))
        Return vPath
    End Function

    ''' <summary>Appends one line to a file of device/; texts may be sent from several threads.</summary>
    Friend Sub Append(ByVal name As String, ByVal ParamArray fields() As String)
        SyncLock mLock
            File.AppendAllText(DevicePath(name), Join(fields, vbTab) & Environment.NewLine)
        End SyncLock
    End Sub

End Module
