''' <summary>
''' Edits the device list held in Globals.myResponses and serves it. Selecting an entry in the
''' device list loads one endpoint into the fields, and each field's change handler writes straight
''' back into that endpoint. The capability list works the same way and opens an input or mode
''' editor for the chosen capability. Combo box positions stand for positions in Globals' category
''' and function dictionaries, so both must keep the order they had when the form loaded. Saving,
''' loading, the JSON preview and the web server are left to Globals and Webserver2, and a timer
''' copies the server's log into the window.
''' </summary>
Public Class Frm_Main

    ''' <summary>
    ''' The file that "Speichern" writes and the start loads.
    ''' </summary>
    Public Shared ReadOnly SaveFile As String = IO.Path.Combine(Application.StartupPath, "Devices.dat")

    ' The selected device and capabilities; Nothing while the fields are being filled, so that
    ' filling them writes nothing back.
    Private Dev As Cls_Endpoint
    Private InputCap As Cls_InputControllerCapability
    Private ModeCap As Cls_ModeControllerCapability

    Private Sub Frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Init comes first because the combos are filled from AllCategories and
        ' ImplementedFunctions. Combo item i is then the i-th dictionary entry, which the category
        ' and capability handlers rely on when they index Keys and Values.
        Globals.Init()
        For Each c As String In AllCategories.Values
            cmbCategory.Items.Add(c)
        Next
        For Each f As ClsFunctionTypes In ImplementedFunctions.Values
            cmbFunction.Items.Add(f.DisplayName)
        Next
        ' Loading after the combos are filled lets the first device selection find its category in
        ' cmbCategory.
        LoadDevices()
    End Sub

    ''' <summary>
    ''' Loads the saved devices, or starts an empty discovery answer when nothing is saved yet.
    ''' </summary>
    Public Sub LoadDevices()
        If IO.File.Exists(SaveFile) Then
            ' DeSerialize replaces Globals.myResponses with the saved answer.
            Globals.DeSerialize(SaveFile)
        Else
            ' Without a file, a fresh answer is built whose header defaults name a
            ' Discover.Response and whose payload has no endpoints.
            myResponses = New Cls_ResponseObjects
            myResponses.event = New Cls_event
            myResponses.event.header = New Cls_Header
            myResponses.event.payload = New Cls_Payload
        End If
        FillDevices()
    End Sub

    Private Sub FillDevices()
        lvDevices.Items.Clear()
        For Each d As Cls_Endpoint In myResponses.event.payload.endpoints
            ' The Tag keeps the endpoint object itself, so selecting and deleting work on the very
            ' instance in the payload.
            lvDevices.Items.Add(d.friendlyName).Tag = d
        Next
    End Sub

    Private Sub btnNewDevice_Click(sender As Object, e As EventArgs) Handles btnNewDevice.Click
        ' A new GUID gives each device created here its own endpointId, and the device starts with
        ' the plain Alexa capability.
        Dim d As New Cls_Endpoint With {.endpointId = Guid.NewGuid.ToString, .friendlyName = "Neues Gerät"}
        d.capabilities.Add(New ClsFunctionTypes("Alexa", "Cls_NoneCapability", False).CreateNew(""))
        myResponses.event.payload.AddEndpoint(d)
        FillDevices()
        ' The new endpoint was appended, so it is the last list item. Selecting it fires
        ' lvDevices_SelectedIndexChanged, which loads it into the fields.
        lvDevices.Items(lvDevices.Items.Count - 1).Selected = True
    End Sub

    Private Sub btnDeleteDevice_Click(sender As Object, e As EventArgs) Handles btnDeleteDevice.Click
        If Dev Is Nothing Then Exit Sub
        ' Removes by reference, the same object the list item's Tag holds.
        myResponses.event.payload.endpoints.Remove(Dev)
        FillDevices()
    End Sub

    Private Sub lvDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvDevices.SelectedIndexChanged
        ' Dev is cleared first so the Text and Checked assignments below fire their handlers
        ' without writing into any endpoint. It is set again only once every field shows the new
        ' device.
        Dev = Nothing
        Dim d As Cls_Endpoint = If(lvDevices.SelectedItems.Count = 0, Nothing, lvDevices.SelectedItems(0).Tag)
        txtFriendlyName.Text = d?.friendlyName
        txtDescription.Text = d?.description
        txtManufacturer.Text = d?.manufacturerName
        ' Only the first display category is shown, and its index in AllCategories.Keys is the
        ' combo index. For example, a key at position 3 selects combo item 3. No device, no
        ' category, or a key missing from AllCategories each give -1, an empty selection.
        cmbCategory.SelectedIndex = If(d Is Nothing OrElse d.displayCategories.Count = 0, -1, AllCategories.Keys.ToList.IndexOf(d.displayCategories(0)))
        chkEnabled.Checked = d IsNot Nothing AndAlso d.enabled
        Dev = d
        FillCapabilities()
    End Sub

    Private Sub txtFriendlyName_TextChanged(sender As Object, e As EventArgs) Handles txtFriendlyName.TextChanged
        If Dev Is Nothing Then Exit Sub
        Dev.friendlyName = txtFriendlyName.Text
        ' Keeps the list label in step while the name is typed.
        lvDevices.SelectedItems(0).Text = Dev.friendlyName
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        If Dev IsNot Nothing Then Dev.description = txtDescription.Text
    End Sub

    Private Sub txtManufacturer_TextChanged(sender As Object, e As EventArgs) Handles txtManufacturer.TextChanged
        If Dev IsNot Nothing Then Dev.manufacturerName = txtManufacturer.Text
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategory.SelectedIndexChanged
        ' A cleared combo reports -1; skipping that case keeps the device's category untouched
        ' when an endpoint without one is loaded.
        If Dev Is Nothing OrElse cmbCategory.SelectedIndex < 0 Then Exit Sub
        ' The device ends up with exactly one category, the key at the same position as the chosen
        ' display text, e.g. "Licht" becomes "LIGHT".
        Dev.displayCategories.Clear()
        Dev.displayCategories.Add(AllCategories.Keys(cmbCategory.SelectedIndex))
    End Sub

    Private Sub chkEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabled.CheckedChanged
        If Dev IsNot Nothing Then Dev.enabled = chkEnabled.Checked
    End Sub

    Private Sub FillCapabilities()
        lvCapabilities.Items.Clear()
        If Dev Is Nothing Then Exit Sub
        For Each c As Object In Dev.capabilities
            ' Capabilities are typed Object, so interface is read late-bound; the item shows the
            ' interface name, e.g. "Alexa.PowerController".
            lvCapabilities.Items.Add(c.interface).Tag = c
        Next
    End Sub

    Private Sub btnAddCapability_Click(sender As Object, e As EventArgs) Handles btnAddCapability.Click
        If Dev Is Nothing OrElse cmbFunction.SelectedIndex < 0 Then Exit Sub
        ' Uses the same position mapping as the category combo, since the combo items follow the
        ' order of ImplementedFunctions.Values.
        Dim ft As ClsFunctionTypes = ImplementedFunctions.Values(cmbFunction.SelectedIndex)
        ' A capability type counts as present when some capability's GetClassName equals the
        ' type's FunctionClass. Types with MultipleAllowed, such as the mode controller, skip this
        ' check.
        If Not ft.MultipleAllowed AndAlso Dev.capabilities.Any(Function(c) c.GetClassName() = ft.FunctionClass) Then
            MsgBox(ft.DisplayName & " kann nur einmal je Gerät hinzugefügt werden.")
            Exit Sub
        End If
        Dev.capabilities.Add(ft.CreateNew(""))
        FillCapabilities()
    End Sub

    Private Sub btnRemoveCapability_Click(sender As Object, e As EventArgs) Handles btnRemoveCapability.Click
        If lvCapabilities.SelectedItems.Count = 0 Then Exit Sub
        ' Removes the object held in the Tag, so two capabilities that look the same, such as two
        ' mode controllers, are told apart.
        Dev.capabilities.Remove(lvCapabilities.SelectedItems(0).Tag)
        FillCapabilities()
    End Sub

    Private Sub lvCapabilities_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCapabilities.SelectedIndexChanged
        Dim c As Object = If(lvCapabilities.SelectedItems.Count = 0, Nothing, lvCapabilities.SelectedItems(0).Tag)
        ' An empty selection clears the help; otherwise HelpText builds it from the capability.
        txtHelp.Text = If(c Is Nothing, "", HelpText(c))

        ' TryCast yields Nothing for any other capability. That hides the input list and stops
        ' lvInputs_ItemChecked from forwarding checks.
        InputCap = TryCast(c, Cls_InputControllerCapability)
        lvInputs.Visible = InputCap IsNot Nothing
        If InputCap IsNot Nothing Then
            ' The capability fills the list view itself and later reads its checks through
            ' HandleListviewCheck, so it needs the control.
            InputCap.lv = lvInputs
            InputCap.FillListView()
        End If

        ' ModeCap is cleared before txtInstance is filled so that its TextChanged handler does not
        ' copy the new text into the previous mode controller. It is set again once the field
        ' shows this one.
        ModeCap = Nothing
        Dim mc As Cls_ModeControllerCapability = TryCast(c, Cls_ModeControllerCapability)
        grpMode.Visible = mc IsNot Nothing
        If mc IsNot Nothing Then
            txtInstance.Text = mc.instance
            ModeCap = mc
            FillModes()
        End If
    End Sub

    ''' <summary>
    ''' The capability's example phrases for the selected device, its directives and its help page.
    ''' </summary>
    Private Function HelpText(c As Object) As String
        ' A "$$" in the examples stands for the device. For a device named "Lampe", the color
        ' temperature examples begin "Alexa, schalte Lampe auf warmes Weiß."
        Dim s As String = c.AlexaExamples().Replace("$$", Dev.friendlyName)
        ' AlexaDirectives is a public field on only some capability classes, so it is looked up by
        ' reflection; where the field is missing, nothing is added.
        Dim directives As Reflection.FieldInfo = c.GetType.GetField("AlexaDirectives")
        If directives IsNot Nothing Then s &= vbCrLf & vbCrLf & directives.GetValue(c)
        ' VB compares Nothing as equal to "", so an unset help page adds nothing either.
        If c.AlexaHelpPage <> "" Then s &= vbCrLf & vbCrLf & c.AlexaHelpPage
        Return s
    End Function

    Private Sub lvInputs_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvInputs.ItemChecked
        If InputCap IsNot Nothing Then InputCap.HandleListviewCheck()
    End Sub

    Private Sub txtInstance_TextChanged(sender As Object, e As EventArgs) Handles txtInstance.TextChanged
        If ModeCap IsNot Nothing Then ModeCap.instance = txtInstance.Text
    End Sub

    Private Sub FillModes()
        lvModes.Items.Clear()
        ' The list shows each mode's value, while the Tag keeps the mode object for deleting and
        ' name editing.
        For Each sm As Cls_SupportedModes In ModeCap.configuration.supportedModes
            lvModes.Items.Add(sm.value).Tag = sm
        Next
    End Sub

    Private Sub btnModeNames_Click(sender As Object, e As EventArgs) Handles btnModeNames.Click
        ' The dialog receives the capability's own list, so names added there appear in the
        ' capability.
        ShowFriendlyNames(ModeCap.capabilityResources.friendlyNames)
    End Sub

    Private Sub btnNewMode_Click(sender As Object, e As EventArgs) Handles btnNewMode.Click
        ' The mode is made before the dialog so that the dialog can fill it. It joins the
        ' configuration only on OK; any other result drops it.
        Dim sm As New Cls_SupportedModes
        Dim frm As New frm_NewSupportedMode
        frm.sm = sm
        frm.Init()
        If frm.ShowDialog = DialogResult.OK Then
            ModeCap.configuration.supportedModes.Add(sm)
            FillModes()
        End If
    End Sub

    Private Sub btnDeleteMode_Click(sender As Object, e As EventArgs) Handles btnDeleteMode.Click
        If lvModes.SelectedItems.Count = 0 Then Exit Sub
        ' Removes by reference through the Tag.
        ModeCap.configuration.supportedModes.Remove(lvModes.SelectedItems(0).Tag)
        FillModes()
    End Sub

    Private Sub btnModeValueNames_Click(sender As Object, e As EventArgs) Handles btnModeValueNames.Click
        If lvModes.SelectedItems.Count = 0 Then Exit Sub
        ' Tag is Object, so modeResources is reached late-bound; each mode has its own
        ' friendly-name list to edit.
        ShowFriendlyNames(lvModes.SelectedItems(0).Tag.modeResources.friendlyNames)
    End Sub

    ''' <summary>
    ''' Serves both the capability-level and the mode-level names. The dialog gets the very list
    ''' object it is meant to edit.
    ''' </summary>
    Private Sub ShowFriendlyNames(lfn As List(Of Cls_FriendlyNames))
        Dim frm As New Frm_FriendlyNames
        frm.lfn = lfn
        frm.ShowDialog()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Writes the whole of myResponses, disabled devices included, to SaveFile.
        Globals.Serialize(SaveFile)
    End Sub

    Private Sub btnJson_Click(sender As Object, e As EventArgs) Handles btnJson.Click
        ' Shows the discovery answer as Webserver2 builds it.
        txtJson.Text = Webserver2.BuildNiceResponseJson()
    End Sub

    Private Sub btnStartServer_Click(sender As Object, e As EventArgs) Handles btnStartServer.Click
        ' The start and stop buttons swap their enabled states, so only the matching action can be
        ' clicked.
        Webserver2.StartWebServer()
        btnStartServer.Enabled = False
        btnStopServer.Enabled = True
    End Sub

    Private Sub btnStopServer_Click(sender As Object, e As EventArgs) Handles btnStopServer.Click
        Webserver2.StopWebserver()
        btnStopServer.Enabled = False
        btnStartServer.Enabled = True
    End Sub

    Private Sub btnFirewall_Click(sender As Object, e As EventArgs) Handles btnFirewall.Click
        Webserver2.OpenFirewall()
    End Sub

    ''' <summary>
    ''' Follows Webserver2's log, which requests add to from another thread.
    ''' </summary>
    Private Sub tmrLog_Tick(sender As Object, e As EventArgs) Handles tmrLog.Tick
        ' Redraws only when the log has a different number of entries than the box has lines. For
        ' example, 4 lines against 5 entries copies all 5 entries and scrolls to the last one.
        ' ToArray copies the log as it stands at that moment.
        If txtLog.Lines.Length = Webserver2.myLog.Count Then Exit Sub
        txtLog.Lines = Webserver2.myLog.ToArray
        txtLog.SelectionStart = txtLog.TextLength
        txtLog.ScrollToCaret()
    End Sub
End Class
