''' <summary>
''' Runs the built-in web server against real HTTP requests on localhost, at the port in the
''' program's settings, and checks the answers. Post sends a JSON body and returns the response
''' text, and Directive builds a minimal directive with a fresh messageId. The test starts and stops
''' the server through the main window's buttons, so the log timer and the button states take part
''' too.
''' </summary>
Public Class ServerTests

    Private Function Post(body As String) As String
        Dim request As Net.WebRequest = Net.WebRequest.Create("http://localhost:" & Global.AlexaDeviceGenerator.My.Settings.ListenPort & "/")
        request.Method = "POST"
        ' Five seconds keeps a hung server from blocking the test run.
        request.Timeout = 5000
        Using w As New IO.StreamWriter(request.GetRequestStream)
            w.Write(body)
        End Using
        ' GetResponse throws WebException for an error status or when nothing listens, which the
        ' assertions below expect.
        Using r As New IO.StreamReader(request.GetResponse.GetResponseStream)
            Return r.ReadToEnd
        End Using
    End Function

    Private Function Directive(ns As String, name As String) As String
        Return "{""directive"":{""header"":{""namespace"":""" & ns & """,""name"":""" & name & """,""payloadVersion"":""3"",""messageId"":""" & Guid.NewGuid.ToString &
            """},""payload"":{""scope"":{""type"":""BearerToken"",""token"":""stand-in-token""}}}}"
    End Function

    Private Function Discover() As String
        Return Post(Directive("Alexa.Discovery", "Discover"))
    End Function

    <Fact>
    Sub ServerAnswersDiscoveryWithEnabledDevicesLogsTheCountAndStops()
        Dim m As Frm_Main = StartedMain()
        ' Two devices are added; the second is still selected when the box is unchecked, so only
        ' "An" stays enabled.
        m.btnNewDevice.PerformClick()
        m.txtFriendlyName.Text = "An"
        m.btnNewDevice.PerformClick()
        m.chkEnabled.Checked = False
        m.btnStartServer.PerformClick()
        Try
            Dim ev As JsonElement = JsonDocument.Parse(Discover()).RootElement.GetProperty("event")
            Assert.Equal("Discover.Response", ev.GetProperty("header").GetProperty("name").GetString())
            Dim names = ev.GetProperty("payload").GetProperty("endpoints").EnumerateArray.Select(Function(ep) ep.GetProperty("friendlyName").GetString())
            Assert.Equal({"An"}, names)
            Dim sw As Stopwatch = Stopwatch.StartNew
            ' The log reaches txtLog only through tmrLog, so messages are pumped for up to 3
            ' seconds until the line appears.
            Do Until m.txtLog.Text.Contains("Responding with 1 device(s)") OrElse sw.ElapsedMilliseconds > 3000
                Application.DoEvents()
            Loop
            Assert.Contains("Responding with 1 device(s)", m.txtLog.Text)
            ' Another directive is answered empty, and a body that is no directive does not stop
            ' the server.
            Assert.Equal("", Post(Directive("Alexa", "ReportState")))
            Assert.Throws(Of Net.WebException)(Function() Post("kein JSON"))
            ' The server still answers discovery after the bad request.
            Assert.Contains("Discover.Response", Discover())
        Finally
            m.btnStopServer.PerformClick()
        End Try
        ' After the stop nothing listens, so the request fails.
        Assert.Throws(Of Net.WebException)(Function() Discover())
        ' Starting again after a stop works.
        m.btnStartServer.PerformClick()
        Try
            Assert.Contains("Discover.Response", Discover())
        Finally
            m.btnStopServer.PerformClick()
        End Try
    End Sub

End Class
