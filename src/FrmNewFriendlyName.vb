''' <summary>
''' Dialog that edits one Cls_FriendlyNames object in place, as either free text or an asset ID
''' picked from a fixed list. The caller must set fn before the form loads; Load fills the asset
''' list, then Init copies fn's current values into the controls. The type combo decides which input
''' is visible. OK rewrites fn from the controls and closes with DialogResult.OK. Cancel closes
''' without touching fn, so the caller keeps its values unchanged.
''' </summary>
Public Class FrmNewFriendlyName

    ''' <summary>
    ''' Shared by reference with the caller, so changes made on OK are seen directly in the caller's
    ''' object; it must be assigned before the form loads, since Init reads it.
    ''' </summary>
    Public fn As Cls_FriendlyNames

    Private Sub FrmNewFriendlyName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbAsset.Items.Add("Alexa.DeviceName.AirPurifier")
        cmbAsset.Items.Add("Alexa.DeviceName.Fan")
        cmbAsset.Items.Add("Alexa.DeviceName.Router")
        cmbAsset.Items.Add("Alexa.DeviceName.Shade")
        cmbAsset.Items.Add("Alexa.DeviceName.Shower")
        cmbAsset.Items.Add("Alexa.DeviceName.SpaceHeater")
        cmbAsset.Items.Add("Alexa.DeviceName.Washer")
        cmbAsset.Items.Add("Alexa.Setting.2GGuestWiFi")
        cmbAsset.Items.Add("Alexa.Setting.5GGuestWiFi")
        cmbAsset.Items.Add("Alexa.Setting.Auto")
        cmbAsset.Items.Add("Alexa.Setting.Direction")
        cmbAsset.Items.Add("Alexa.Setting.DryCycle")
        cmbAsset.Items.Add("Alexa.Setting.FanSpeed")
        cmbAsset.Items.Add("Alexa.Setting.GuestWiFi")
        cmbAsset.Items.Add("Alexa.Setting.Heat")
        cmbAsset.Items.Add("Alexa.Setting.Mode")
        cmbAsset.Items.Add("Alexa.Setting.Night")
        cmbAsset.Items.Add("Alexa.Setting.Opening")
        cmbAsset.Items.Add("Alexa.Setting.Oscillate")
        cmbAsset.Items.Add("Alexa.Setting.Preset")
        cmbAsset.Items.Add("Alexa.Setting.Quiet")
        cmbAsset.Items.Add("Alexa.Setting.Temperature")
        cmbAsset.Items.Add("Alexa.Setting.WashCycle")
        cmbAsset.Items.Add("Alexa.Setting.WaterTemperature")
        cmbAsset.Items.Add("Alexa.Shower.HandHeld")
        cmbAsset.Items.Add("Alexa.Shower.RainHead")
        cmbAsset.Items.Add("Alexa.Unit.Angle.Degrees")
        cmbAsset.Items.Add("Alexa.Unit.Angle.Radians")
        cmbAsset.Items.Add("Alexa.Unit.Distance.Feet")
        cmbAsset.Items.Add("Alexa.Unit.Distance.Inches")
        cmbAsset.Items.Add("Alexa.Unit.Distance.Kilometers")
        cmbAsset.Items.Add("Alexa.Unit.Distance.Meters")
        cmbAsset.Items.Add("Alexa.Unit.Distance.Miles")
        cmbAsset.Items.Add("Alexa.Unit.Distance.Yards")
        cmbAsset.Items.Add("Alexa.Unit.Mass.Grams")
        cmbAsset.Items.Add("Alexa.Unit.Mass.Kilograms")
        cmbAsset.Items.Add("Alexa.Unit.Percent")
        cmbAsset.Items.Add("Alexa.Unit.Temperature.Celsius")
        cmbAsset.Items.Add("Alexa.Unit.Temperature.Degrees")
        cmbAsset.Items.Add("Alexa.Unit.Temperature.Fahrenheit")
        cmbAsset.Items.Add("Alexa.Unit.Temperature.Kelvin")
        cmbAsset.Items.Add("Alexa.Unit.Volume.CubicFeet")
        cmbAsset.Items.Add("Alexa.Unit.Volume.CubicMeters")
        cmbAsset.Items.Add("Alexa.Unit.Volume.Gallons")
        cmbAsset.Items.Add("Alexa.Unit.Volume.Liters")
        cmbAsset.Items.Add("Alexa.Unit.Volume.Pints")
        cmbAsset.Items.Add("Alexa.Unit.Volume.Quarts")
        cmbAsset.Items.Add("Alexa.Unit.Weight.Ounces")
        cmbAsset.Items.Add("Alexa.Unit.Weight.Pounds")
        cmbAsset.Items.Add("Alexa.Value.Close")
        cmbAsset.Items.Add("Alexa.Value.Delicate")
        cmbAsset.Items.Add("Alexa.Value.High")
        cmbAsset.Items.Add("Alexa.Value.Low")
        cmbAsset.Items.Add("Alexa.Value.Maximum")
        cmbAsset.Items.Add("Alexa.Value.Medium")
        cmbAsset.Items.Add("Alexa.Value.Minimum")
        cmbAsset.Items.Add("Alexa.Value.Open")
        cmbAsset.Items.Add("Alexa.Value.QuickWash")

        ' Init has to run after the list is filled, because assigning cmbAsset.SelectedItem only
        ' selects something when the value already exists among the items.
        Init()

    End Sub

    Sub Init()
        cmbType.SelectedItem = fn.type
        txtText.Text = fn.value.text
        cmbAsset.SelectedItem = fn.value.assetId
        ' Called by hand because assigning SelectedItem raises SelectedIndexChanged only when the
        ' index actually changes, so the visible input would otherwise not be synced in that case.
        cmbType_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        ' Any type other than "text" is treated as an asset and shows the asset combo.
        If cmbType.SelectedItem = "text" Then
            txtText.Visible = True
            cmbAsset.Visible = False
            lblValue.Text = "Text:"
        Else
            txtText.Visible = False
            cmbAsset.Visible = True
            lblValue.Text = "Asset-ID:"
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' All three value fields are cleared first, so only those matching the chosen type are
        ' kept; switching from text to asset leaves no stale text or locale behind.
        fn.value.assetId = Nothing
        fn.value.text = Nothing
        fn.value.locale = Nothing

        fn.type = cmbType.SelectedItem
        If fn.type = "text" Then
            fn.value.text = txtText.Text
            ' A locale is stored only for text entries, taken from the application settings at the
            ' moment OK is pressed.
            fn.value.locale = My.Settings.Locale
        Else
            ' If no asset is selected, SelectedItem is Nothing and assetId stays empty.
            fn.value.assetId = cmbAsset.SelectedItem
        End If


        DialogResult = DialogResult.OK
        ' DialogResult is set before disposing, so ShowDialog in the caller returns it.
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Dispose()
    End Sub
End Class
