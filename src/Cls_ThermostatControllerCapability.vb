''' <summary>
''' Describes the thermostat capability, which carries a configuration alongside its properties. The
''' constructor sets the interface name, adds four supported properties, and fills the
''' configuration's mode list with HEAT, COOL and AUTO.
''' </summary>
<Serializable>
Public Class Cls_ThermostatControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_ThermostatControllerProperties = New Cls_ThermostatControllerProperties()
    Public Property configuration As Cls_ThermostatControllerConfiguration = New Cls_ThermostatControllerConfiguration()
    Public AlexaDirectives As String = "  "

    Public Sub New()
        [interface] = "Alexa.ThermostatController"

        'targetSetpoint: Angabe der Temperatur auf / Niedriegere / Erhöhe Solltemperatur
        'LowerSetpoint
        'UpperSetpoint

        properties.supported.Add(New Cls_Supported("targetSetpoint"))
        ' The lower and upper setpoints sit beside the target setpoint as separate entries in the
        ' same supported list.
        properties.supported.Add(New Cls_Supported("lowerSetpoint"))
        properties.supported.Add(New Cls_Supported("upperSetpoint"))
        properties.supported.Add(New Cls_Supported("thermostatMode"))

        ' Modes are plain strings here and are added in this order, while supportsScheduling keeps
        ' its default of True.
        configuration.supportedModes.Add("HEAT")
        configuration.supportedModes.Add("COOL")
        configuration.supportedModes.Add("AUTO")
    End Sub

    Public Function AlexaExamples() As String
        Return ""
    End Function

End Class
