Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.ComponentModel
Imports App.Strings

''' <summary>
''' Bridges the identifier readers and persistent storage through shared AppState fields.
''' LoadLicense builds a LicenseInfo and copies its values into AppState. StoreLicenseRegistry
''' encodes four of those fields with TextEncoder and writes them under the current-user registry.
''' ShowModalForm runs a dialog and disposes it.
''' </summary>
Friend Class LicenseManager

    ''' <summary>
    ''' Returns True on every path, including encoding and registry failures, so the result says
    ''' nothing about whether anything was written. The subkeys aiq and aiv must already exist,
    ''' because this method only opens them.
    ''' </summary>
    Friend Shared Function StoreLicenseRegistry(ByVal p1 As String) As Boolean

        AppState.aju = p1

        Dim sT3 As String = StringTable.GetString31()
        Dim sT4 As String = StringTable.GetString31()
        Dim sT1 As String = StringTable.GetString31()
        Dim sT2 As String = StringTable.GetString31()

        Dim eng As New TextEncoder
        Try
            sT3 = eng.EncodeText(AppState.aju)
            sT4 = eng.EncodeText(AppState.ajt)
            sT1 = eng.EncodeText(AppState.ajs)
            sT2 = eng.EncodeText(AppState.ajr)
        Catch
            Return True
        Finally
            eng = Nothing
        End Try

        Dim key As RegistryKey = Nothing
        Dim skey As RegistryKey = Nothing

        Try
            key = Microsoft.Win32.Registry.CurrentUser
            key = key.OpenSubKey(StringTable.GetText1012(), True)

            skey = key.OpenSubKey(AppState.aiq, True)
            ' The nested key is opened only if the first level exists, so a missing level leaves
            ' skey Nothing and nothing is written.
            If Not skey Is Nothing Then skey = skey.OpenSubKey(AppState.aiv, True)

            If skey Is Nothing Then
                Return True
            Else
                skey.SetValue(StringTable.GetText1207(), sT3)
                skey.SetValue(StringTable.GetText1208(), sT4)
                skey.SetValue(StringTable.GetText1209(), sT1)
                skey.SetValue(StringTable.GetText1210(), sT2)
                skey.Close()
            End If
        Catch
            Return True
        Finally
            If Not skey Is Nothing Then skey.Close()
            If Not key Is Nothing Then key.Close()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns False only when building LicenseInfo or copying its values throws. Empty identifiers
    ''' still produce True.
    ''' </summary>
    Friend Shared Function LoadLicense() As Boolean

        Try

            Dim des As New LicenseInfo(AppState.aip)

            AppState.ajq = des.BestIdentifier
            AppState.ajr = des.DriveSerial
            AppState.ajt = des.MacAddress
            AppState.ajs = des.ProcessorId

            ' When the drive serial is empty, the processor identifier is used in its place, so
            ' ajr and ajs end up equal.
            If String.IsNullOrEmpty(AppState.ajr) Then
                AppState.ajr = AppState.ajs
            End If

        Catch
            Return False
        Finally

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Any exception from showing or disposing the dialog is swallowed, so the caller never sees
    ''' it.
    ''' </summary>
    Friend Shared Sub ShowModalForm(ByVal eng As DialogForm)
        Try

            eng.ShowInTaskbar = False

            ' Display the form as a modal dialog box.
            eng.ShowDialog()

            ' Dispose the Secondary form by calling Dispose method.
            eng.Dispose()
        Catch ex As Exception

        End Try
    End Sub

End Class
