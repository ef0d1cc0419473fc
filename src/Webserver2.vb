Imports System.Net
Imports System.Text
Imports System.Text.Json
Imports System.Net.Sockets
Imports NetFwTypeLib

''' <summary>
''' Serves Alexa discovery requests over HTTP from the shared device list, keeps a text log, and
''' adds or removes Windows Firewall rules for this executable.
''' </summary>
Public NotInheritable Class Webserver2
    Public Shared DeviceCount As Integer
    Public Shared listener As HttpListener
    Public Shared JsonTest As String
    Public Shared myLog As New List(Of String)

    Public Shared Sub StartWebServer()
        listener = Nothing
        Log("Restarting Webserver...")
        Dim Prefixes As String = "http://*:" & My.Settings.ListenPort.ToString & "/"
        listener = New HttpListener
        listener.Prefixes.Add(Prefixes)
        Log("Listening on Port : " & My.Settings.ListenPort.ToString)
        listener.Start()
        listener.BeginGetContext(New AsyncCallback(AddressOf NewContext), listener)
    End Sub

    ''' <summary>
    ''' StartWebServer must have run first, or listener is Nothing and this throws.
    ''' </summary>
    Public Shared Sub StopWebserver()
        Log("Stopping Webserver...")
        If listener.IsListening Then
            listener.Stop()
        End If
    End Sub

    ''' <summary>
    ''' After handling a request, the callback starts the next wait, so requests are served one at a
    ''' time. Once the listener has stopped, the callback closes it and starts no new wait.
    ''' </summary>
    Public Shared Sub NewContext(iar As IAsyncResult)
        Dim l As HttpListener = CType(iar.AsyncState, HttpListener)
        If l.IsListening Then
            Dim context As HttpListenerContext = l.EndGetContext(iar)
            Try
                ProcessRequest(context)
            Catch ex As Exception
                ' A request that cannot be answered gets an error; the server goes on listening.
                Log("Error: " & ex.Message)
                context.Response.StatusCode = HttpStatusCode.InternalServerError
                context.Response.Close()
            End Try
            listener.BeginGetContext(New AsyncCallback(AddressOf NewContext), listener)
        Else
            l.Close()
        End If
    End Sub

    Private Shared Sub ProcessRequest(context As HttpListenerContext)
        Log("New Request detected ...")
        ' The whole body is parsed with default options, which match property names
        ' case-sensitively; bad JSON or a missing directive or header throws, and NewContext then
        ' answers 500.
        Dim request As cAlexaRequest = JsonSerializer.Deserialize(Of cAlexaRequest)(New System.IO.StreamReader(context.Request.InputStream).ReadToEnd)
        ' Only discovery gets a body; any other namespace reaches Close with the default status
        ' 200 and no content.
        If request.directive.header.namespace = "Alexa.Discovery" Then
            Log("Alexa tries to discover devices")
            Dim s As String = BuildResponseJson()
            Dim buffer() As Byte = System.Text.Encoding.UTF8.GetBytes(s)
            context.Response.StatusCode = HttpStatusCode.OK
            context.Response.KeepAlive = False
            ' UTF-8 byte count, not character count: ü takes two bytes.
            context.Response.ContentLength64 = buffer.Length
            Dim responseOutput As System.IO.Stream = context.Response.OutputStream
            responseOutput.Write(buffer, 0, buffer.Length)
            Log("Responding with " & DeviceCount & " device(s)")
            Log("------------------------------------ ")
        End If
        context.Response.Close()
    End Sub

    ''' <summary>
    ''' Identical to BuildResponseJson except for the indented NiceJSON output.
    ''' </summary>
    Public Shared Function BuildNiceResponseJson() As String
        Dim ro As New Cls_ResponseObjects
        ro.event = New Cls_event
        ro.event.header = New Cls_Header
        ro.event.payload = New Cls_Payload
        DeviceCount = 0
        For Each d As Object In Globals.myResponses.event.payload.endpoints
            If d.enabled = True Then
                DeviceCount += 1
                ro.event.payload.AddEndpoint(d)
            End If
        Next
        ro.GenerateMessageId()
        Return ro.CreateJSON(NiceJSON)
    End Function

    ''' <summary>
    ''' Builds a fresh response with its own header and payload from Globals.myResponses, which must
    ''' already be loaded; DeviceCount is reset and recounted, so three endpoints with two enabled
    ''' leave it at 2.
    ''' </summary>
    Public Shared Function BuildResponseJson() As String
        Dim ro As New Cls_ResponseObjects
        ro.event = New Cls_event
        ro.event.header = New Cls_Header
        ro.event.payload = New Cls_Payload
        DeviceCount = 0
        ' Endpoints are late-bound, so each must expose an enabled member, or a
        ' MissingMemberException is thrown at run time.
        For Each d As Object In Globals.myResponses.event.payload.endpoints
            If d.enabled = True Then
                DeviceCount += 1
                ro.event.payload.AddEndpoint(d)
            End If
        Next
        ' Called only after the header exists; each response gets a new GUID.
        ro.GenerateMessageId()
        Return ro.CreateJSON(TransferJSON)  'ES Geht.... Endlich mal wieder :)
    End Function

    Public Shared Sub Log(s As String)
        myLog.Add(TimeOfDay & " :-> " & s)
    End Sub

    ''' <summary>
    ''' Adds two allow rules for this executable, outbound and then inbound, each named after the
    ''' product.
    ''' </summary>
    Public Shared Sub OpenFirewall()
        'OPEN FIREWALL FOR APPLICATION
        FWRule(NET_FW_RULE_DIRECTION_.NET_FW_RULE_DIR_OUT, NET_FW_ACTION_.NET_FW_ACTION_ALLOW, "1")
        FWRule(NET_FW_RULE_DIRECTION_.NET_FW_RULE_DIR_IN, NET_FW_ACTION_.NET_FW_ACTION_ALLOW, "1")
    End Sub

    ''' <summary>
    ''' An action of "1" adds the rule; any other value removes by the product name alone, whatever
    ''' the direction or action.
    ''' </summary>
    Public Shared Sub FWRule(d As NET_FW_RULE_DIRECTION_, fwaction As NET_FW_ACTION_, action As String)
        Try
            Dim rule As INetFwRule
            rule = CType(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWRule")), INetFwRule)

            rule.Action = fwaction
            rule.Enabled = True
            rule.InterfaceTypes = "All"                'IF_Types
            rule.ApplicationName = Application.ExecutablePath
            rule.Name = Application.ProductName

            Dim pol As NetFwTypeLib.INetFwPolicy2 = CType(
                Activator.CreateInstance(
                    Type.GetTypeFromProgID("HNetCfg.FwPolicy2")
                ),
                NetFwTypeLib.INetFwPolicy2
            )

            'Which Data?
            rule.Direction = d


            'ADD OR REMOVE
            If action = "1" Then
                pol.Rules.Add(rule)
            Else
                pol.Rules.Remove(rule.Name)
            End If
        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, so the caller cannot tell
            ' whether the rule changed.
            MessageBox.Show(ex.Message, "ERROR")
        End Try
    End Sub
End Class
