''' <summary>
''' Describes the color capability: the constructor sets the interface name, passes an empty string
''' to Set_HelpPage and adds "color" as its one supported property, while the directives show
''' SetColor with hue, saturation and brightness.
''' </summary>
<Serializable>
Public Class Cls_ColorControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_ColorControllerProperties = New Cls_ColorControllerProperties()
    Public AlexaDirectives As String = "   name: SetColor" + vbCrLf + _
        "Payload: color.hue: 30.5" + vbCrLf + _
        "         color.saturation: 0.7138" + vbCrLf + _
        "         color.brightness: 0.6524"

Public Sub New()
        [interface] = "Alexa.ColorController"
        Set_HelpPage("")

        properties.supported.Add(New Cls_Supported("color"))

    End Sub 

    Public Function AlexaExamples() As String
        Return "Alexa, setze $$ auf rosa."
    End Function
End Class
