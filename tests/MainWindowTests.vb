''' <summary>
''' Drives the main window through its controls the way a user would, clicking buttons with
''' PerformClick and setting fields, then checks that Globals.myResponses changed to match. Each
''' test starts from StartedMain, which deletes the save file and reloads, so every test here begins
''' with no devices. InDialog and Opened reach modal dialogs from inside their own message loop.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Opens the window empty and adds one device, which btnNewDevice also selects.
    ''' </summary>
    Private Function NewDevice() As Frm_Main
        Dim m As Frm_Main = StartedMain()
        m.btnNewDevice.PerformClick()
        Return m
    End Function

    Private Sub AddCapability(m As Frm_Main, displayName As String)
        ' Selecting by display text sets SelectedIndex, which btnAddCapability_Click maps to
        ' ImplementedFunctions.
        m.cmbFunction.SelectedItem = displayName
        m.btnAddCapability.PerformClick()
    End Sub

    Private Function CapabilityTexts(m As Frm_Main) As String()
        ' The item texts are the capabilities' interface names, in list order.
        Return m.lvCapabilities.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    <Fact>
    Sub StartWithoutSavedFileBeginsAnEmptyDiscoveryAnswer()
        Dim m As Frm_Main = StartedMain()
        Assert.Equal("Alexa.Discovery", myResponses.event.header.namespace)
        Assert.Empty(myResponses.event.payload.endpoints)
        Assert.Empty(m.lvDevices.Items)
        ' There is one combo entry per category, so combo positions can match dictionary
        ' positions.
        Assert.Equal(AllCategories.Count, m.cmbCategory.Items.Count)
    End Sub

    <Fact>
    Sub NewDeviceIsEditedInPlaceAndDeleted()
        Dim m As Frm_Main = NewDevice()
        Dim d As Cls_Endpoint = myResponses.event.payload.endpoints.Single
        ' The id is a fresh GUID, and the only capability is the plain Alexa one.
        Assert.True(Guid.TryParse(d.endpointId, Nothing))
        Assert.Equal("Cls_NoneCapability", d.capabilities.Single.GetClassName())
        m.txtFriendlyName.Text = "Lampe"
        m.txtManufacturer.Text = "Eigenbau"
        ' Selecting the display text "Licht" stores the key "LIGHT".
        m.cmbCategory.SelectedItem = "Licht"
        m.chkEnabled.Checked = False
        ' Typing the name relabels the list item too.
        Assert.Equal("Lampe", m.lvDevices.Items(0).Text)
        Assert.Equal({"Lampe", "Eigenbau"}, {d.friendlyName, d.manufacturerName})
        Assert.Equal({"LIGHT"}, d.displayCategories)
        Assert.False(d.enabled)
        ' Deletes the selected device, which Dev holds.
        m.btnDeleteDevice.PerformClick()
        Assert.Empty(myResponses.event.payload.endpoints)
        Assert.Empty(m.lvDevices.Items)
    End Sub

    <Fact>
    Sub CapabilityThatIsNotMultipleAllowedIsRefusedTheSecondTime()
        Dim m As Frm_Main = NewDevice()
        AddCapability(m, "An Aus")
        Dim refusal As String = Nothing
        ' The second add is refused. The step records the caption of the newest open form and
        ' closes that form unless it is the main window itself.
        InDialog(Sub() AddCapability(m, "An Aus"),
                 Sub()
                     Dim box As Form = Application.OpenForms.Cast(Of Form).Last
                     refusal = box.Text
                     If box IsNot m Then box.Close()
                 End Sub)
        Assert.NotNull(refusal)
        ' A class name that no case knows gives the message and no capability.
        Dim unknown As Object = "?"
        ' unknown starts as "?", so the Null check shows that CreateNew ran and returned Nothing.
        InDialog(Sub() unknown = New ClsFunctionTypes("?", "Cls_Unknown", False).CreateNew(""),
                 Sub() Application.OpenForms.Cast(Of Form).Last.Close())
        Assert.Null(unknown)
        ' The mode controller may be added twice, while the repeated "An Aus" left only one power
        ' controller.
        AddCapability(m, "Mode Regler")
        AddCapability(m, "Mode Regler")
        Assert.Equal({"Alexa", "Alexa.PowerController", "Alexa.ModeController", "Alexa.ModeController"}, CapabilityTexts(m))
        ' Index 1 is the power controller; removing it keeps both mode controllers, which are
        ' distinct objects.
        m.lvCapabilities.Items(1).Selected = True
        m.btnRemoveCapability.PerformClick()
        Assert.Equal({"Alexa", "Alexa.ModeController", "Alexa.ModeController"}, CapabilityTexts(m))
    End Sub

    <Fact>
    Sub HelpShowsExamplesForTheDeviceDirectivesAndHelpPage()
        Dim m As Frm_Main = NewDevice()
        m.txtFriendlyName.Text = "Lampe"
        AddCapability(m, "Farb Temperatur Regler")
        ' The color temperature capability comes after the plain Alexa one, and selecting it fills
        ' the help text.
        m.lvCapabilities.Items(1).Selected = True
        Assert.StartsWith("Alexa, schalte Lampe auf warmes Weiß.", m.txtHelp.Text)
        Assert.Contains("name: SetColorTemperature", m.txtHelp.Text)
        ' The help page is appended last.
        Assert.EndsWith("alexa-colortemperaturecontroller.html", m.txtHelp.Text)
        ' The base interface has neither directives nor a help page.
        m.lvCapabilities.Items(0).Selected = True
        Assert.Equal("", m.txtHelp.Text)
    End Sub

    <Fact>
    Sub CheckedInputsBecomeTheInputControllersInputs()
        Dim m As Frm_Main = NewDevice()
        AddCapability(m, "Input Auswahl")
        m.lvCapabilities.Items(1).Selected = True
        Assert.True(m.lvInputs.Visible)
        ' The list offers every entry of All_Inputs.
        Assert.Equal(All_Inputs.Count, m.lvInputs.Items.Count)
        ' Checking an item fires ItemChecked and so HandleListviewCheck, after which Inputs holds
        ' just HDMI 2.
        m.lvInputs.Items.Find("HDMI 2", False)(0).Checked = True
        Dim ic As Cls_InputControllerCapability = myResponses.event.payload.endpoints(0).capabilities(1)
        Assert.Equal("HDMI 2", ic.Inputs.Single.name)
    End Sub

    <Fact>
    Sub ModeControllerGetsInstanceModesAndFriendlyNames()
        Dim m As Frm_Main = NewDevice()
        AddCapability(m, "Mode Regler")
        m.lvCapabilities.Items(1).Selected = True
        ' Selecting a mode controller shows the mode group.
        Assert.True(m.grpMode.Visible)
        ' Typed while ModeCap is set, so the text lands in the capability's instance.
        m.txtInstance.Text = "Wash.Cycle"
        ' Typing the value and pressing OK adds the mode to the configuration.
        InDialog(Sub() m.btnNewMode.PerformClick(),
                 Sub()
                     Dim frm As frm_NewSupportedMode = Opened(Of frm_NewSupportedMode)()
                     frm.TextBox1.Text = "Wash.Cycle.Delicates"
                     frm.btnOK.PerformClick()
                 End Sub)
        InDialog(Sub() m.btnModeNames.PerformClick(),
                 Sub()
                     Dim names As Frm_FriendlyNames = Opened(Of Frm_FriendlyNames)()
                     ' A nested InDialog: the second timer starts inside the friendly-names
                     ' dialog's loop and answers the new-name dialog that btnNeu opens.
                     InDialog(Sub() names.btnNeu.PerformClick(),
                              Sub()
                                  Dim fn As FrmNewFriendlyName = Opened(Of FrmNewFriendlyName)()
                                  fn.txtText.Text = "Waschgang"
                                  fn.btnOK.PerformClick()
                              End Sub)
                     ' Closing the names dialog lets btnModeNames_Click return.
                     names.Close()
                 End Sub)
        Dim modeNames As List(Of Cls_FriendlyNames) = Nothing
        m.lvModes.Items(0).Selected = True
        InDialog(Sub() m.btnModeValueNames.PerformClick(),
                 Sub()
                     ' Keeps the list the dialog received, so the check below can compare it with
                     ' the mode's own list.
                     modeNames = Opened(Of Frm_FriendlyNames)().lfn
                     Opened(Of Frm_FriendlyNames)().Close()
                 End Sub)

        Dim mc As Cls_ModeControllerCapability = myResponses.event.payload.endpoints(0).capabilities(1)
        Assert.Equal("Wash.Cycle", mc.instance)
        Assert.Equal("Wash.Cycle.Delicates", mc.configuration.supportedModes.Single.value)
        Assert.Equal("Wash.Cycle.Delicates", m.lvModes.Items(0).Text)
        Dim name As Cls_FriendlyNames = mc.capabilityResources.friendlyNames.Single
        ' A name typed in the dialog gets the locale de-DE.
        Assert.Equal({"Waschgang", "de-DE"}, {name.value.text, name.value.locale})
        ' The same instance, so the dialog worked on the mode's own list.
        Assert.Same(mc.configuration.supportedModes(0).modeResources.friendlyNames, modeNames)
        ' An asset name opened again keeps its asset on OK.
        Dim asset As New Cls_FriendlyNames(e_FriendlyName_Type.asset, "Alexa.Setting.Mode")
        Dim edit As New FrmNewFriendlyName With {.fn = asset}
        ' The name is opened in the edit dialog and confirmed without changes.
        InDialog(Sub() edit.ShowDialog(), Sub() edit.btnOK.PerformClick())
        Assert.Equal("Alexa.Setting.Mode", asset.value.assetId)
    End Sub

    <Fact>
    Sub SavedDevicesAreFoundAtTheNextStart()
        Dim m As Frm_Main = NewDevice()
        m.txtFriendlyName.Text = "Lampe"
        ' Writes SaveFile. StartedMain deleted it at the start, so this device is the only one in
        ' it.
        m.btnSave.PerformClick()
        ' Clearing the global shows that LoadDevices rebuilds the devices from the file, not from
        ' memory.
        myResponses = Nothing
        m.LoadDevices()
        Assert.Equal("Lampe", m.lvDevices.Items.Cast(Of ListViewItem).Single.Text)
        Assert.Equal("Lampe", myResponses.event.payload.endpoints.Single.friendlyName)
    End Sub

    <Fact>
    Sub JsonButtonShowsTheDiscoveryAnswer()
        Dim m As Frm_Main = NewDevice()
        m.btnJson.PerformClick()
        ' The preview box is read only.
        Assert.True(m.txtJson.ReadOnly)
        Dim ep As JsonElement = JsonDocument.Parse(m.txtJson.Text).RootElement.GetProperty("event").GetProperty("payload").GetProperty("endpoints")(0)
        Assert.Equal("Neues Gerät", ep.GetProperty("friendlyName").GetString())
        ' The new device's one capability is the plain Alexa interface.
        Assert.Equal("Alexa", ep.GetProperty("capabilities")(0).GetProperty("interface").GetString())
    End Sub

End Class
