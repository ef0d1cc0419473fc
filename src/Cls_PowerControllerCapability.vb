''' <summary>
''' Describes the power capability: the constructor sets the interface name and adds "powerState" as
''' its one supported property, and AlexaExamples returns two German lines for switching on and off.
''' </summary>
<Serializable>
Public Class Cls_PowerControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_PowerControllerProperties = New Cls_PowerControllerProperties()
    Public AlexaDirectives As String = "  "

    Public Sub New()
        [interface] = "Alexa.PowerController"

        properties.supported.Add(New Cls_Supported("powerState"))
    End Sub


    Public Function AlexaExamples() As String
        Dim a As String
        a = "Alexa, (der,die,das) $$ einschalten." + vbCrLf
        a += "Alexa, schalte (der,die,das) $$ aus."
        Return a
    End Function

End Class
