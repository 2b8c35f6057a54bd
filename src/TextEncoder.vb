Imports App.Strings

''' <summary>
''' Reversible character transform used before registry storage. EncodeText multiplies each
''' character code by the trimmed length plus one, and DecodeText divides by the same factor.
''' </summary>
Friend Class TextEncoder

    ''' <summary>
    ''' Returns the GetString31 value for Nothing, or for input equal to it. For "AB", n is 2, so
    ''' 'A' (65) becomes 65 + 65*2 = 195.
    ''' </summary>
    Friend Function EncodeText(ByVal strData As String) As String
        Dim ENS As String = StringTable.GetString31()
        If strData Is Nothing Or strData = StringTable.GetString31() Then
            Return ENS
        End If
        strData = strData.Trim
        Dim ec() As Char = strData.ToCharArray
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim n As Integer = ec.Length
        While i < n
            j = AscW(ec(i))
            j = j + (j * n)
            ec(i) = ChrW(j)
            i = i + 1
        End While
        ENS = New String(ec)
        ec = Nothing
        Return ENS
    End Function

    ''' <summary>
    ''' Reverses EncodeText when given its output unchanged, because n is again the original length:
    ''' 195 / (2 + 1) = 65 gives 'A'. CInt rounds any non-integer quotient.
    ''' </summary>
    Friend Function DecodeText(ByVal strData As String) As String
        Dim Deen As String = StringTable.GetString31()
        If strData Is Nothing Or strData = StringTable.GetString31() Then
            Return Deen
        End If
        strData = strData.Trim
        Dim c() As Char = strData.ToCharArray
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim n As Integer = c.Length
        While i < n
            j = AscW(c(i))
            j = CInt(j / (n + 1))
            c(i) = ChrW(j)
            i = i + 1
        End While
        Deen = New String(c)
        c = Nothing
        Return Deen
    End Function

End Class
