Imports System.Runtime.InteropServices
Imports System.Management
Imports App.Strings

''' <summary>
''' Gathers machine-identifying strings from the first physical drive through DeviceIoControl, and
''' from WMI, and hands them back through ByRef parameters. ReadDriveInfo opens drive 0 with
''' OpenPhysicalDrive and calls UpdateDriveStatus, which may change the per-instance cpuReg field.
''' It then sends a command block carrying cpuReg and reads a DriveInfoBlock out of the reply. Two
''' of that block's strings go through ScrambleText, and one of them also through NormalizeSerial.
''' MapIndexToText supplies the fill text that ScrambleText and PadSerial append to short values.
''' ReadWmiSerial and ReadWmiInstanceSerial query WMI on their own, without the drive handle.
''' </summary>
Friend Class HardwareProbe
    <DllImport("Kernel32.dll", SetLastError:=True)> Public Shared Function CloseHandle(ByVal p0 As Integer) As Boolean
    End Function
    ''' <summary>
    ''' Handles are passed as Integer throughout this class, so INVALID_HANDLE_VALUE (-1) is
    ''' compared directly against the Integer result.
    ''' </summary>
    <DllImport("Kernel32.dll", SetLastError:=True)> Public Shared Function CreateFile(ByVal p0 As String, ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Integer, ByVal p5 As Integer, ByVal p6 As Integer) As Integer
    End Function
    <DllImport("Kernel32.dll", SetLastError:=True)> Public Shared Function DeviceIoControl(ByVal p0 As Integer, ByVal p1 As Integer, ByVal p2 As IntPtr, ByVal p3 As Integer, ByVal p4 As IntPtr, ByVal p5 As Integer, ByRef p6 As Integer, ByVal p7 As IntPtr) As Integer
    End Function
    <DllImport("user32.dll", SetLastError:=True)> Public Shared Function SetWindowText(ByVal p0 As IntPtr, ByVal p1 As String) As Object
    End Function

    Const GENERIC_READ = &H80000000
    Const GENERIC_WRITE = &H40000000
    Const FILE_SHARE_READ = &H1
    Const FILE_SHARE_WRITE = &H2
    Const CREATE_NEW = &H1
    Const OPEN_EXISTING = &H3
    Const INVALID_HANDLE_VALUE = (-1)

    Const BLOCK_SIZE As Short = 2

    Const IOCTRL_QUERY_PROPERTY_HDD = &H7C088
    Const IOCTRL_QUERY_PROPERTY_CPU = &H7C084
    Const IOCTRL_QUERY_PROPERTY_MAC = &H74080

    Const EMI As Byte = &H4F
    Const PASSCODE As Byte = &HC2
    Const SRB_SIZE As Integer = &H200
    ''' <summary>
    ''' Output buffer size for the drive query: SRB_SIZE (512) plus 16, giving 528 bytes.
    ''' </summary>
    Const STRUCTSIZE As Integer = SRB_SIZE + 16
    Const ID_SIZE As Integer = &HEC
    Const ID_START As Integer = &HA1
    Const BUFFER As Integer = &HEC
    Const CPU_LFBS As Byte = &HB0
    Const CPU_HFBS As Byte = &HD8

    ''' <summary>
    ''' Per-instance state. UpdateDriveStatus may set it to &amp;HA1 or &amp;HEC, and ReadDriveInfo
    ''' copies it into hpCpu.amj, so the status call must run on the same instance first.
    ''' </summary>
    Dim cpuReg As Byte = &HEC

    ''' <summary>
    ''' Writes keyCode from DriveInfoBlock.akw and keyHelper from DriveInfoBlock.alb. Both are set
    ''' to the StringTable.GetString31 value when the drive can't be opened or when either query
    ''' fails.
    ''' </summary>
    Friend Sub ReadDriveInfo(ByRef keyCode As String, ByRef keyHelper As String)
        Dim gDevHandle As IntPtr = Nothing
        Dim gOutBuffer As IntPtr = Nothing
        Dim gHandle As Integer = INVALID_HANDLE_VALUE
        Dim hpCpu As AtaCommandBlock
        Dim lpHdd As DriveInfoBlock
        Dim byteReturned As Integer

        Try
            keyCode = StringTable.GetString31()
            keyHelper = StringTable.GetString31()

            ' Only drive index 0 is probed. On platforms other than NT this returns -1, so the
            ' whole query block is skipped.
            gHandle = OpenPhysicalDrive(0)

            If gHandle <> INVALID_HANDLE_VALUE AndAlso UpdateDriveStatus(gHandle) Then

                hpCpu = New AtaCommandBlock
                lpHdd = New DriveInfoBlock
                hpCpu.amc = SRB_SIZE
                hpCpu.aml = 0
                hpCpu.amd = 0
                hpCpu.ame = 1
                hpCpu.amf = 1
                hpCpu.amg = 0
                hpCpu.amh = 0
                hpCpu.ami = &HA0
                hpCpu.amj = cpuReg

                ' The managed block is copied into unmanaged memory, which serves as the
                ' DeviceIoControl input buffer.
                gDevHandle = Marshal.AllocHGlobal(Marshal.SizeOf(hpCpu))
                Marshal.StructureToPtr(hpCpu, gDevHandle, False)

                gOutBuffer = Marshal.AllocHGlobal(STRUCTSIZE)

                If DeviceIoControl(gHandle, IOCTRL_QUERY_PROPERTY_HDD, gDevHandle, Marshal.SizeOf(hpCpu), gOutBuffer, STRUCTSIZE, byteReturned, IntPtr.Zero) > 0 Then
                    Dim buf1() As Byte = New Byte((SRB_SIZE) - 1) {}

                    Marshal.Copy(gOutBuffer, buf1, 0, 511)

                    ' The DriveInfoBlock is read starting at byte 19 of the copied reply, skipping
                    ' the leading bytes of the output.
                    lpHdd = CType(Marshal.PtrToStructure(Marshal.UnsafeAddrOfPinnedArrayElement(buf1, 19), lpHdd.GetType()), DriveInfoBlock)

                    buf1 = Nothing
                    ' Removes every occurrence of StringTable.GetText1173 and then of "1",
                    ' replacing each with the GetString31 value, before scrambling.
                    Dim s2 As String = lpHdd.alb.Replace(StringTable.GetText1173(), StringTable.GetString31())
                    s2 = s2.Replace(CStr(1), StringTable.GetString31())
                    keyHelper = ScrambleText(s2)

                    s2 = lpHdd.akw.Replace(StringTable.GetText1173(), StringTable.GetString31())
                    s2 = s2.Replace(CStr(1), StringTable.GetString31())
                    ' The key path differs from the helper path: the scrambled text is also passed
                    ' through NormalizeSerial.
                    keyCode = NormalizeSerial(ScrambleText(s2))

                End If
            End If

        Finally
            ' Runs on every path. If the handle was invalid, both pointers are still Nothing and
            ' the handle is still -1.
            Marshal.FreeHGlobal(gDevHandle)
            Marshal.FreeHGlobal(gOutBuffer)
            CloseHandle(gHandle)
        End Try

    End Sub

    ''' <summary>
    ''' Maps indexes 0 to 15 to fixed table texts and returns the GetString31 value for any other
    ''' index. Callers key this on the current string length, so fill depends on where padding
    ''' starts.
    ''' </summary>
    Public Function MapIndexToText(ByVal index As Integer) As String
        Select Case index
            Case 0
                Return StringTable.GetText1174()
            Case 1
                Return StringTable.GetText1175()
            Case 2
                Return StringTable.GetText1176()
            Case 3
                Return StringTable.GetText1177()
            Case 4
                Return StringTable.GetText1178()
            Case 5
                Return StringTable.GetText862()
            Case 6
                Return StringTable.GetText1179()
            Case 7
                Return StringTable.GetText1180()
            Case 8
                Return StringTable.GetText1181()
            Case 9
                Return StringTable.GetText1182()
            Case 10
                Return StringTable.GetText974()
            Case 11
                Return StringTable.GetText1183()
            Case 12
                Return StringTable.GetText1184()
            Case 13
                Return StringTable.GetText893()
            Case 14
                Return StringTable.GetText1185()
            Case 15
                Return StringTable.GetText1186()
            Case Else
                Return StringTable.GetString31()
        End Select
    End Function

    ''' <summary>
    ''' First lengthens text to at least 8 characters, appending MapIndexToText(text.Length) each
    ''' pass; a 5-character input gets the texts for 5, 6 and 7.
    ''' </summary>
    Public Function ScrambleText(ByVal text As String) As String
        While text.Length < 8
            text = text & MapIndexToText(text.Length)
        End While
        Dim c() As Char = text.ToCharArray
        Dim i As Integer = 0
        ' The For step of 1 plus the i += 2 inside the loop makes i run 1, 4, 7 and so on. Each
        ' pass therefore mixes one pair: (0,1), (3,4), (6,7).
        For i = 1 To c.Length - 1
            ' Val gives a digit character its digit value and most other characters 0. So '2'
            ' followed by '3' first turns c(i-1) into ChrW(2^3) = ChrW(8).
            c(i - 1) = ChrW(CInt(Math.Pow(Val(c(i - 1)), Val(c(i)))))
            c(i) = ChrW(CInt(Math.Pow(Val(c(i - 1)), Val(c(i)))))
            c(i - 1) = ChrW(CInt(Math.Pow(Val(c(i - 1)), Val(c(i)))))
            i += 2
        Next
        text = New String(c)
        c = Nothing
        Return text
    End Function

    ''' <summary>
    ''' Returns the GetString31 value for Nothing, or for input equal to it. Otherwise it formats up
    ''' to the first 8 characters with the GetText1187 format, pads the result and uppercases it.
    ''' </summary>
    Public Function NormalizeSerial(ByVal actualKey As String) As String
        If actualKey Is Nothing Or actualKey = StringTable.GetString31() Then
            Return StringTable.GetString31()
        End If
        Dim c() As Char = actualKey.ToCharArray
        Dim d As Integer = 0
        actualKey = StringTable.GetString31()
        While (d < c.Length And d < 8)
            ' Each character becomes its Val result formatted as text, so a digit contributes its
            ' value and most other characters contribute a formatted 0.
            actualKey = actualKey & Val(c(d)).ToString(StringTable.GetText1187())
            d += 1
        End While
        c = Nothing
        PadSerial(actualKey)
        actualKey = actualKey.ToUpper
        Return actualKey
    End Function

    ''' <summary>
    ''' Issues the IOCTRL_QUERY_PROPERTY_CPU call with a block built from EMI, PASSCODE, CPU_HFBS
    ''' and CPU_LFBS. Only whether DeviceIoControl succeeded is returned; the decoded
    ''' HardwareInfoBlock is not passed back.
    ''' </summary>
    Public Function IsDriveHealthy(ByVal gHandle As Integer) As Boolean
        Dim inPa As AtaCommandBlock = New AtaCommandBlock
        Dim outt As HardwareInfoBlock = New HardwareInfoBlock
        Dim bytesReturned As Integer = 0
        inPa.amc = 0
        inPa.amd = CPU_HFBS
        inPa.ame = 1
        inPa.amf = 1
        inPa.amg = EMI
        inPa.amh = PASSCODE
        inPa.ami = &HA0
        inPa.amj = CPU_LFBS
        inPa.aml = 0
        Dim ptr_1 As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(inPa))
        Dim ptr_2 As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(outt))
        Marshal.StructureToPtr(inPa, ptr_1, True)
        Marshal.StructureToPtr(outt, ptr_2, True)

        If DeviceIoControl(gHandle, IOCTRL_QUERY_PROPERTY_CPU, ptr_1, Marshal.SizeOf(inPa), ptr_2, Marshal.SizeOf(outt), bytesReturned, IntPtr.Zero) > 0 Then
            outt = CType(Marshal.PtrToStructure(ptr_2, outt.GetType()), HardwareInfoBlock)
            Marshal.FreeHGlobal(ptr_1)
            Marshal.FreeHGlobal(ptr_2)
            Return True
        End If
        Marshal.FreeHGlobal(ptr_1)
        Marshal.FreeHGlobal(ptr_2)
        Return False
    End Function

    ''' <summary>
    ''' Sends no input buffer and reads a SmartStatusBlock. Returns True when the call succeeds, and
    ''' may update cpuReg as a side effect.
    ''' </summary>
    Public Function UpdateDriveStatus(ByVal gHandle As Integer) As Boolean
        Dim bytesReturned As Integer = 0

        Dim status As SmartStatusBlock = New SmartStatusBlock

        Dim ptr_2 As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(status))
        Marshal.StructureToPtr(status, ptr_2, True)

        If (DeviceIoControl(gHandle, IOCTRL_QUERY_PROPERTY_MAC, IntPtr.Zero, 0, ptr_2, Marshal.SizeOf(status), bytesReturned, IntPtr.Zero) > 0) Then
            status = CType(Marshal.PtrToStructure(ptr_2, status.GetType()), SmartStatusBlock)
            ' When akl is 0, cpuReg keeps its previous value. Otherwise bit &H10 chooses the
            ' value: for example, akl = &H1F gives &HA1 and akl = &H0F gives &HEC.
            If status.akl > 0 Then
                If (status.akl >> 0 And &H10) > 0 Then
                    cpuReg = &HA1
                Else
                    cpuReg = &HEC
                End If
            End If

            Marshal.FreeHGlobal(ptr_2)
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns -1 unless the platform is Win32NT. The path is the GetText1188 prefix followed by
    ''' the drive number, such as the prefix plus "0".
    ''' </summary>
    Friend Function OpenPhysicalDrive(ByVal iDrive As Integer) As Integer
        Dim hDevHand As Integer = -1
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            ' &HC0000000 is GENERIC_READ Or GENERIC_WRITE, 3 is FILE_SHARE_READ Or
            ' FILE_SHARE_WRITE, and &H3 is OPEN_EXISTING.
            hDevHand = CreateFile(StringTable.GetText1188() & iDrive.ToString, &HC0000000, 3, 0, &H3, 0, 0)
        End If

        Return hDevHand
    End Function

    ''' <summary>
    ''' Appends MapIndexToText(i) for each i from the trimmed length up to 15. A string trimmed to
    ''' 12 characters gets the texts for 12 through 15, and one of 16 or more is left unchanged.
    ''' </summary>
    Friend Sub PadSerial(ByRef s1 As String)
        For i As Integer = s1.Trim.Length To 16 - 1
            s1 = s1 & MapIndexToText(i)
        Next
    End Sub

    ''' <summary>
    ''' Takes the GetText1190 property of the first non-Nothing result of the GetText1189 query.
    ''' There is no Catch, so exceptions reach the caller, but the Finally still pads s first.
    ''' </summary>
    Friend Sub ReadWmiSerial(ByRef s As String)
        Dim theMOQ As New ManagementObjectSearcher(StringTable.GetText1189())
        Try
            Dim theMOC As ManagementObjectCollection = theMOQ.Get()
            For Each theMO As ManagementObject In theMOC
                If theMO IsNot Nothing Then
                    s = theMO.GetPropertyValue(StringTable.GetText1190()).ToString
                    Exit For
                End If
            Next
            theMOC = Nothing
        Finally
            theMOQ = Nothing
            PadSerial(s)
        End Try
    End Sub

    ''' <summary>
    ''' Reads GetText1193 from the first instance whose GetText1192 property converts to True. If
    ''' none matches, lkey keeps its incoming value; any exception resets it to the GetString31
    ''' value.
    ''' </summary>
    Friend Sub ReadWmiInstanceSerial(ByRef lkey As String)
        Dim baC As ManagementObjectCollection
        Try
            Dim theMOBJ As ManagementClass = New ManagementClass(StringTable.GetText1191())
            baC = theMOBJ.GetInstances()
            For Each MO As ManagementObject In baC
                If (CBool(MO.Item(StringTable.GetText1192()))) Then
                    lkey = MO.Item(StringTable.GetText1193()).ToString
                    Exit For
                End If
            Next
            baC = Nothing
        Catch ex As Exception
            lkey = StringTable.GetString31()
        Finally
            ' Runs after either outcome and strips every occurrence of the GetText915 text from
            ' the result.
            lkey = lkey.Replace(StringTable.GetText915(), StringTable.GetString31())
        End Try
    End Sub

End Class
