Imports System.Net
Imports System.IO
Imports Newtonsoft.Json
Imports App.Strings

''' <summary>
''' Talks to a remote service. PostJson serializes a request object with Json.NET and posts it to a
''' base address built from AppState values, returning the response body or an error string.
''' FetchUrl issues a plain GET and leaves its outcome in shared fields. The nested classes are the
''' JSON shapes exchanged, with wire names fixed by JsonProperty attributes.
''' </summary>
Friend Class ServerClient

    ''' <summary>
    ''' Shared across all callers and written only by FetchUrl, so concurrent calls overwrite each
    ''' other's request, response and result.
    ''' </summary>
    Private Shared request As HttpWebRequest
    Private Shared response As WebResponse
    Private Shared result As String = StringTable.GetString31()

    ''' <summary>
    ''' typeName is used as the address relative to BaseAddress, which WebClient resolves against
    ''' the base. UploadString without a method argument sends a POST with the JSON body.
    ''' </summary>
    Public Shared Function PostJson(ByVal typeName As String, ByVal objectValue As Object) As String

        Try
            Using theClient As New WebClient
                ' The base address is the GetText1194 text, then AppState.aik, then the
                ' GetText1195 text, concatenated without separators.
                theClient.BaseAddress = StringTable.GetText1194() & AppState.aik & StringTable.GetText1195()

                Dim APIparams As Object = typeName

                With theClient.Headers
                    .Add(StringTable.GetText1196(), StringTable.GetText1197())
                    ' One header has a fixed table value; the other carries AppState.aij on every
                    ' request.
                    .Add(StringTable.GetText1198(), AppState.aij)
                    .Item(Net.HttpRequestHeader.ContentType) = StringTable.GetText1199()
                End With

                Dim JSON As String = JsonConvert.SerializeObject(objectValue)

                ' This local result shadows the shared field, so PostJson never changes the value
                ' FetchUrl leaves behind.
                Dim result As String = theClient.UploadString(APIparams, JSON)
                Return CType(result, String)
            End Using

        Catch ex As Exception
            ' On any exception, returns a string built from table texts joined with double-quote
            ' characters, with ex.ToString placed inside the last quoted segment. Callers get text
            ' instead of an exception.
            Return StringTable.GetText1201() & Chr(34).ToString & StringTable.GetText1202() & Chr(34).ToString & StringTable.GetText915() & Chr(34).ToString & StringTable.GetText1203() & Chr(34).ToString & StringTable.GetString225() & Chr(34).ToString & StringTable.GetText1204() & Chr(34).ToString & StringTable.GetText915() & Chr(34).ToString & ex.ToString & Chr(34).ToString & StringTable.GetText1205()
        End Try

    End Function

    ''' <summary>
    ''' Reads the whole GET response body into the shared result field. On failure it stores the
    ''' exception message there instead, so result holds one or the other.
    ''' </summary>
    Public Shared Sub FetchUrl(ByVal TGname As String)
        Try
            request = DirectCast(WebRequest.Create(TGname), HttpWebRequest)
            response = request.GetResponse()
            Dim dataStream As Stream = response.GetResponseStream()
            result = New StreamReader(dataStream).ReadToEnd()
            request.Abort()

        Catch ex As Exception
            result = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Registration payload. The property names and their JSON names match, except TrialCode, which
    ''' is sent as "Trialcode".
    ''' </summary>
    Public Class RegisterRequest
        Private _emailId As String
        <Newtonsoft.Json.JsonProperty("EmailId")>
        Public Property EmailId() As String
            Get
                Return _emailId
            End Get
            Set(value As String)
                _emailId = value
            End Set
        End Property

        Private _password As String
        <Newtonsoft.Json.JsonProperty("Password")>
        Public Property Password() As String
            Get
                Return _password
            End Get
            Set(value As String)
                _password = value
            End Set
        End Property

        Private _fullName As String
        <Newtonsoft.Json.JsonProperty("FullName")>
        Public Property FullName() As String
            Get
                Return _fullName
            End Get
            Set(value As String)
                _fullName = value
            End Set
        End Property

        Private _userStatus As String
        <Newtonsoft.Json.JsonProperty("UserStatus")>
        Public Property UserStatus() As String
            Get
                Return _userStatus
            End Get
            Set(value As String)
                _userStatus = value
            End Set
        End Property

        Private _userType As String
        <Newtonsoft.Json.JsonProperty("UserType")>
        Public Property UserType() As String
            Get
                Return _userType
            End Get
            Set(value As String)
                _userType = value
            End Set
        End Property

        Private _trialCode As String
        ''' <summary>
        ''' The wire name differs in case from the property ("Trialcode" versus TrialCode), so
        ''' serialized output uses the lower-case c.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty("Trialcode")>
        Public Property TrialCode() As String
            Get
                Return _trialCode
            End Get
            Set(value As String)
                _trialCode = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Response shape with a Data string and a Status string, under JSON names identical to the
    ''' property names.
    ''' </summary>
    Public Class ApiResponse
        Private _data As String
        <Newtonsoft.Json.JsonProperty("Data")>
        Public Property Data() As String
            Get
                Return _data
            End Get
            Set(value As String)
                _data = value
            End Set
        End Property

        Private _status As String
        <Newtonsoft.Json.JsonProperty("Status")>
        Public Property Status() As String
            Get
                Return _status
            End Get
            Set(value As String)
                _status = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Activation payload: account email and passcode plus the three hardware identifiers and a
    ''' product code. The identifier fields use the upper-case "ID" wire spellings HddID, MacID and
    ''' ProcID.
    ''' </summary>
    Public Class ActivationRequest
        Private _email As String
        <Newtonsoft.Json.JsonProperty("Email")>
        Public Property Email() As String
            Get
                Return _email
            End Get
            Set(value As String)
                _email = value
            End Set
        End Property

        Private _passcode As String
        <Newtonsoft.Json.JsonProperty("Passcode")>
        Public Property Passcode() As String
            Get
                Return _passcode
            End Get
            Set(value As String)
                _passcode = value
            End Set
        End Property

        Private _hddId As String
        <Newtonsoft.Json.JsonProperty("HddID")>
        Public Property HddId() As String
            Get
                Return _hddId
            End Get
            Set(value As String)
                _hddId = value
            End Set
        End Property

        Private _macId As String
        <Newtonsoft.Json.JsonProperty("MacID")>
        Public Property MacId() As String
            Get
                Return _macId
            End Get
            Set(value As String)
                _macId = value
            End Set
        End Property

        Private _procId As String
        <Newtonsoft.Json.JsonProperty("ProcID")>
        Public Property ProcId() As String
            Get
                Return _procId
            End Get
            Set(value As String)
                _procId = value
            End Set
        End Property

        Private _productCode As String
        <Newtonsoft.Json.JsonProperty("ProductCode")>
        Public Property ProductCode() As String
            Get
                Return _productCode
            End Get
            Set(value As String)
                _productCode = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same shape as ActivationRequest except that KeyCode replaces Passcode, with the same
    ''' upper-case "ID" wire names for the hardware fields.
    ''' </summary>
    Public Class KeyValidationRequest
        Private _email As String
        <Newtonsoft.Json.JsonProperty("Email")>
        Public Property Email() As String
            Get
                Return _email
            End Get
            Set(value As String)
                _email = value
            End Set
        End Property

        Private _keyCode As String
        <Newtonsoft.Json.JsonProperty("KeyCode")>
        Public Property KeyCode() As String
            Get
                Return _keyCode
            End Get
            Set(value As String)
                _keyCode = value
            End Set
        End Property

        Private _hddId As String
        <Newtonsoft.Json.JsonProperty("HddID")>
        Public Property HddId() As String
            Get
                Return _hddId
            End Get
            Set(value As String)
                _hddId = value
            End Set
        End Property

        Private _macId As String
        <Newtonsoft.Json.JsonProperty("MacID")>
        Public Property MacId() As String
            Get
                Return _macId
            End Get
            Set(value As String)
                _macId = value
            End Set
        End Property

        Private _procId As String
        <Newtonsoft.Json.JsonProperty("ProcID")>
        Public Property ProcId() As String
            Get
                Return _procId
            End Get
            Set(value As String)
                _procId = value
            End Set
        End Property

        Private _productCode As String
        <Newtonsoft.Json.JsonProperty("ProductCode")>
        Public Property ProductCode() As String
            Get
                Return _productCode
            End Get
            Set(value As String)
                _productCode = value
            End Set
        End Property

    End Class

End Class
