''' <summary>
''' Describes the color temperature capability: the constructor sets the interface name and a help
''' page address, then adds "colorTemperatureInKelvin" as its one supported property.
''' </summary>
<Serializable>
Public Class Cls_ColorTemperatureControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_ColorTemperatureControllerProperties = New Cls_ColorTemperatureControllerProperties()
    ''' <summary>
    ''' Only SetColorTemperature carries a payload; the decrease and increase directives are listed
    ''' by name alone.
    ''' </summary>
    Public AlexaDirectives As String = "   name: SetColorTemperature" + vbCrLf + _
        "Payload: colorTemperatureInKelvin: 3500" + vbCrLf + _
        " or: " + vbCrLf + _
        "   name: DecreaseColorTemperature" + vbCrLf + _
        " or: " + vbCrLf + _
        "   name: IncreaseColorTemperature"

    Public Sub New()
        [interface] = "Alexa.ColorTemperatureController"
        Set_HelpPage("http://developer.amazon.com/de/docs/device-apis/alexa-colortemperaturecontroller.html")
        properties.supported.Add(New Cls_Supported("colorTemperatureInKelvin"))
    End Sub


    Public Function AlexaExamples() As String
        Return "Alexa, schalte $$ auf warmes Weiß."
    End Function
End Class
