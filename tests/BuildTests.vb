''' <summary>
''' Checks the data the program produces: the discovery JSON that Webserver2 builds from
''' Globals.myResponses, a save and load round trip through Globals.Serialize and DeSerialize, and
''' the supported-mode dialog. The first two tests start from StartWithTwoDevices, which sets up one
''' enabled device with four capabilities and one disabled device. Results are read back through
''' System.Text.Json.
''' </summary>
Public Class BuildTests

    <Fact>
    Sub DiscoveryJsonListsEnabledDevicesWithEachCapabilitysOwnProperties()
        StartWithTwoDevices()
        Dim ev = JsonDocument.Parse(Webserver2.BuildResponseJson()).RootElement.GetProperty("event")
        Assert.Equal("Discover.Response", ev.GetProperty("header").GetProperty("name").GetString())
        Dim eps = ev.GetProperty("payload").GetProperty("endpoints")
        ' Two endpoints are stored, but the disabled one is left out of both the JSON and
        ' DeviceCount.
        Assert.Equal(1, eps.GetArrayLength())
        Assert.Equal(1, Webserver2.DeviceCount)
        Dim ep = eps(0)
        ' enabled is a field, so the serializer writes no property for it.
        Assert.False(ep.TryGetProperty("enabled", Nothing))
        Assert.Equal("TV", ep.GetProperty("displayCategories")(0).GetString())
        Dim caps = ep.GetProperty("capabilities")
        ' Reading powerState, Inputs and instance from list entries typed Object shows that each
        ' capability is written with its subclass's own properties.
        Assert.Equal("powerState", caps(0).GetProperty("properties").GetProperty("supported")(0).GetProperty("name").GetString())
        Assert.Equal("HDMI 1", caps(1).GetProperty("Inputs")(0).GetProperty("name").GetString())
        Dim mode = caps(2)
        Assert.Equal("Alexa.ModeController", mode.GetProperty("interface").GetString())
        Assert.Equal("Wash.Cycle", mode.GetProperty("instance").GetString())
        Assert.Equal("Waschgang", mode.GetProperty("capabilityResources").GetProperty("friendlyNames")(0).GetProperty("value").GetProperty("text").GetString())
        Dim sm = mode.GetProperty("configuration").GetProperty("supportedModes")(0)
        Assert.Equal("Wash.Cycle.Delicates", sm.GetProperty("value").GetString())
        Assert.Equal("asset", sm.GetProperty("modeResources").GetProperty("friendlyNames")(0).GetProperty("@type").GetString())
        Dim brightness = caps(3).GetProperty("properties")
        Assert.Equal({"brightness"}, brightness.GetProperty("supported").EnumerateArray.Select(Function(p) p.GetProperty("name").GetString()))
        ' Must be the JSON literal false, not a string.
        Assert.Equal(JsonValueKind.False, brightness.GetProperty("nonControllable").ValueKind)
    End Sub

    <Fact>
    Sub SaveAndLoadKeepAllDevices()
        StartWithTwoDevices()
        ' The state is compared through its JSON before and after, so any property lost in
        ' serializing shows up as a text difference.
        Dim before As String = Globals.myResponses.CreateJSON(Globals.NiceJSON)
        Dim file As String = IO.Path.GetTempFileName()
        Globals.Serialize(file)
        Globals.myResponses = Nothing
        Globals.DeSerialize(file)
        Assert.Equal(before, Globals.myResponses.CreateJSON(Globals.NiceJSON))
        ' The disabled flag is a field outside the JSON, so it is checked separately.
        Assert.False(Globals.myResponses.event.payload.endpoints(1).enabled)
        ' The class name also survives loading, which the single-instance check in Frm_Main relies
        ' on.
        Assert.Equal("Cls_ModeControllerCapability", Globals.myResponses.event.payload.endpoints(0).capabilities(2).GetClassName())
        ' A file that holds any other class is refused before that class is made.
        Globals.myResponses.event.payload.endpoints(0).capabilities.Add(New Text.StringBuilder("fremd"))
        ' Writing the foreign object succeeds; only reading the file back throws.
        Globals.Serialize(file)
        Assert.Throws(Of Runtime.Serialization.SerializationException)(Sub() Globals.DeSerialize(file))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Sub SupportedModeDialogAnswersOkWithTypedValue()
        Dim sm As New Cls_SupportedModes With {.value = "alt"}
        Dim frm As New frm_NewSupportedMode With {.sm = sm}
        ' Init copies sm.value into the text box.
        frm.Init()
        Assert.Equal("alt", frm.TextBox1.Text)
        Dim result As DialogResult
        ' The step runs inside the dialog's message loop once the 200 ms timer fires, then types
        ' the value and presses OK.
        InDialog(Sub() result = frm.ShowDialog(),
                 Sub()
                     frm.TextBox1.Text = "Position.Up"
                     frm.btnOK.PerformClick()
                 End Sub)
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("Position.Up", sm.value)
    End Sub

End Class
