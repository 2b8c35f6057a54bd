Imports System.Runtime.InteropServices

' The blocks HardwareProbe hands to DeviceIoControl, with the fields it reads and writes.

<StructLayout(LayoutKind.Sequential, Pack:=1)>
Friend Structure AtaCommandBlock
    ''' <summary>
    ''' Pack:=1 leaves no padding, so this block is 12 bytes: a 4-byte Integer followed by eight
    ''' single bytes, in declaration order.
    ''' </summary>
    Public amc As Integer
    Public aml As Byte
    Public amd As Byte
    Public ame As Byte
    Public amf As Byte
    Public amg As Byte
    Public amh As Byte
    Public ami As Byte
    Public amj As Byte
End Structure

''' <summary>
''' Two inline ANSI text fields of fixed width, 20 and 40 bytes, with no padding: 60 bytes in all.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1, CharSet:=CharSet.Ansi)>
Friend Structure DriveInfoBlock
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=20)> Public akw As String
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=40)> Public alb As String
End Structure

''' <summary>
''' A 4-byte Integer followed by a 16-byte inline array: 20 bytes. The array must hold 16 bytes when
''' it is marshalled.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1)>
Friend Structure HardwareInfoBlock
    Public akl As Integer
    <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Public data As Byte()
End Structure

''' <summary>
''' Four bytes, packed with no padding.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1)>
Friend Structure SmartStatusBlock
    Public akj As Byte
    Public akk As Byte
    Public akl As Byte
    Public akm As Byte
End Structure
