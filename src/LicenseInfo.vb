Option Strict On
Imports App.Strings

''' <summary>
''' Holds the identifiers read once at construction by a new HardwareProbe: the drive key and helper
''' from ReadDriveInfo, plus the two WMI values. Read-only properties expose them, and
''' BestIdentifier picks one of them by a fixed priority unless the supplied key is too short.
''' </summary>
Friend Class LicenseInfo
    Private _machineId As String = StringTable.GetString31()
    Private _driveSerial As String = StringTable.GetString31()
    Private _macAddress As String = StringTable.GetString31()
    Private _processorId As String = StringTable.GetString31()
    Private _keyValue As String = StringTable.GetString31()

    ''' <summary>
    ''' Returned by BestIdentifier in place of any hardware value whenever the key passed to the
    ''' constructor has fewer than 6 characters.
    ''' </summary>
    Private _fallback As Object = StringTable.GetText1206()

    ''' <summary>
    ''' Priority is MacAddress, then DriveSerial, then ProcessorId, taking the first that differs
    ''' from the GetString31 value. If all three equal it, that value is returned.
    ''' </summary>
    Friend ReadOnly Property BestIdentifier() As String
        Get
            If (_keyValue.Length < 6) Then
                Return CStr(_fallback)
            End If

            Dim _vk As String = StringTable.GetString31()

            If (_macAddress <> StringTable.GetString31()) Then
                _vk = _macAddress
            ElseIf (_driveSerial <> StringTable.GetString31()) Then
                _vk = _driveSerial
            ElseIf (_processorId <> StringTable.GetString31()) Then
                _vk = _processorId
            End If
            Return _vk
        End Get
    End Property

    Friend ReadOnly Property MachineId As String
        Get
            Return _machineId
        End Get
    End Property

    Friend ReadOnly Property DriveSerial As String
        Get
            Return _driveSerial
        End Get
    End Property

    Friend ReadOnly Property MacAddress As String
        Get
            Return _macAddress
        End Get
    End Property

    Friend ReadOnly Property ProcessorId As String
        Get
            Return _processorId
        End Get
    End Property

    Public Sub New(keyValue As String)
        _keyValue = keyValue
        Dim t As New HardwareProbe
        ' ReadDriveInfo writes its keyCode into _driveSerial and its helper value into _machineId,
        ' so MachineId is the scrambled helper string.
        t.ReadDriveInfo(_driveSerial, _machineId)
        t.ReadWmiSerial(_macAddress)
        t.ReadWmiInstanceSerial(_processorId)
    End Sub

End Class
