Public Class ServerTests

    Private Function Discover() As String
        Dim directive As String = "{""directive"":{""header"":{""namespace"":""Alexa.Discovery"",""name"":""Discover"",""payloadVersion"":""3"",""messageId"":""" & Guid.NewGuid.ToString &
            """},""payload"":{""scope"":{""type"":""BearerToken"",""token"":""stand-in-token""}}}}"
        Return New Net.WebClient().UploadString("http://localhost:" & Global.AlexaDeviceGenerator.My.Settings.ListenPort & "/", directive)
    End Function

    <Fact>
    Sub ServerAnswersDiscoveryWithEnabledDevicesLogsTheCountAndStops()
        Dim m As Frm_Main = StartedMain()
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
            Do Until m.txtLog.Text.Contains("Responding with 1 device(s)") OrElse sw.ElapsedMilliseconds > 3000
                Application.DoEvents()
            Loop
            Assert.Contains("Responding with 1 device(s)", m.txtLog.Text)
        Finally
            m.btnStopServer.PerformClick()
        End Try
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
