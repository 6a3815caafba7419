' Plain stand-in for the device's serial number, which the handheld reads from its hardware.
' Here the ID is this machine's name, so it stays the same between runs.

''' <summary>
''' Identity of the device the program runs on.
''' </summary>
Friend Class DeviceID
    Private Shared m_Device As New DeviceID

    Friend Shared ReadOnly Property MyDevice() As DeviceID
        Get
            Return m_Device
        End Get
    End Property

    ''' <summary>
    ''' Serial number of the device, shown on the status screen.
    ''' </summary>
    Friend ReadOnly Property ID() As String
        Get
            Return Environment.MachineName
        End Get
    End Property
End Class
