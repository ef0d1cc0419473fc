<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Setup
    Private Main As Frm_Main

    ''' <summary>
    ''' The main window, opened once as the program opens it (its Load runs Globals.Init, which may
    ''' run only once), then started again with no saved file.
    ''' </summary>
    Function StartedMain() As Frm_Main
        If Main Is Nothing Then
            Main = New Frm_Main
            Main.Show()
        End If
        IO.File.Delete(Frm_Main.SaveFile)
        Main.LoadDevices()
        Return Main
    End Function

    ''' <summary>
    ''' Runs opening, which opens a dialog, and stepInDialog from that dialog's message loop.
    ''' </summary>
    Sub InDialog(opening As Action, stepInDialog As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               stepInDialog()
                           End Sub
        t.Start()
        opening()
        t.Dispose()
    End Sub

    Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last
    End Function

    ''' <summary>
    ''' Starts with two devices, the first with a power, an input, a mode and a brightness controller;
    ''' the second disabled.
    ''' </summary>
    Sub StartWithTwoDevices()
        StartedMain()
        Dim d As New Cls_Endpoint With {.endpointId = "1", .friendlyName = "Fernseher"}
        d.displayCategories.Add("TV")
        d.capabilities.Add(Globals.ImplementedFunctions("Cls_PowerControllerCapability").CreateNew(""))
        Dim ic As Cls_InputControllerCapability = Globals.ImplementedFunctions("Cls_InputControllerCapability").CreateNew("")
        ic.Inputs.Add(New Cls_InputControllerInputs("HDMI 1"))
        d.capabilities.Add(ic)
        Dim mc As Cls_ModeControllerCapability = Globals.ImplementedFunctions("Cls_ModeControllerCapability").CreateNew("")
        mc.instance = "Wash.Cycle"
        mc.capabilityResources.friendlyNames.Add(New Cls_FriendlyNames(e_FriendlyName_Type.text, "Waschgang"))
        Dim sm As New Cls_SupportedModes With {.value = "Wash.Cycle.Delicates"}
        sm.modeResources.friendlyNames.Add(New Cls_FriendlyNames(e_FriendlyName_Type.asset, "Alexa.Value.Delicate"))
        mc.configuration.supportedModes.Add(sm)
        d.capabilities.Add(mc)
        d.capabilities.Add(Globals.ImplementedFunctions("Cls_BrightnessControllerCapability").CreateNew(""))
        myResponses.event.payload.AddEndpoint(d)
        myResponses.event.payload.AddEndpoint(New Cls_Endpoint With {.endpointId = "2", .friendlyName = "Aus", .enabled = False})
    End Sub
End Module
