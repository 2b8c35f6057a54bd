Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports App.Strings

''' <summary>
''' Opens the application's per-user registry location, creating the aiq and aiv levels under the
''' GetText1211 key as needed. The parent key must already exist.
''' </summary>
Friend Class RegistryHelper

    ''' <summary>
    ''' Returns Nothing if the GetText1211 key or either created level is unavailable. The returned
    ''' key is left open, and the caller owns it and must close it.
    ''' </summary>
    Friend Shared Function OpenOrCreateKey() As RegistryKey
        Dim lHK As RegistryKey
        Dim K As RegistryKey = Microsoft.Win32.Registry.CurrentUser

        Dim Subk As Object = Nothing
        Try

            K = K.OpenSubKey(StringTable.GetText1211(), True)

            If K Is Nothing Then
                Return Nothing
            End If

            Subk = K.OpenSubKey(AppState.aiq, True)
            If (Subk Is Nothing) Then
                Subk = K.CreateSubKey(AppState.aiq)
            End If
            If (Subk Is Nothing) Then
                Return Nothing
            End If
            K = DirectCast(Subk, RegistryKey)


            Subk = K.OpenSubKey(AppState.aiv, True)
            If (Subk Is Nothing) Then
                Subk = K.CreateSubKey(AppState.aiv)
            End If
            If (Subk Is Nothing) Then
                Return Nothing
            End If

            lHK = DirectCast(Subk, RegistryKey)

        Finally

            ' K holds the intermediate key at this point (the base key, or the aiq level), not the
            ' returned aiv key, which stays open.
            If Not K Is Nothing Then
                K.Close()
            End If

        End Try
        Return lHK
    End Function

End Class
