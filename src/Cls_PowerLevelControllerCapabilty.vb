''' <summary>
''' Describes the power level capability: the constructor sets the interface name and adds
''' "powerLevel" as its one supported property; it gives no examples.
''' </summary>
<Serializable>
Public Class Cls_PowerLevelControllerCapabilty
    Inherits Cls_Capability
    Public Property properties As Cls_PowerLevelControllerProperties = New Cls_PowerLevelControllerProperties()
    Public AlexaDirectives As String = "  "

    Public Sub New()
        [interface] = "Alexa.PowerLevelController"

        properties.supported.Add(New Cls_Supported("powerLevel"))
    End Sub


    Public Function AlexaExamples() As String
        Return ""
    End Function


End Class
