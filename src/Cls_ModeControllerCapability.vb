''' <summary>
''' Adds the fields of a mode controller to the base capability: its instance name, friendly names,
''' properties, and a configuration that holds the supported modes. The constructor only switches
''' interface to Alexa.ModeController.
''' </summary>
<Serializable>
Public Class Cls_ModeControllerCapability
    Inherits Cls_Capability
    Public Property instance As String
    Public Property capabilityResources As Cls_ModeResources = New Cls_ModeResources()
    Public Property properties As Cls_ModeControllerProperties = New Cls_ModeControllerProperties()
    Public Property configuration As Cls_ModeControllerConfiguration = New Cls_ModeControllerConfiguration()
    Public AlexaDirectives As String = "  "

    Public Sub New()
        [interface] = "Alexa.ModeController"
    End Sub

    Public Function AlexaExamples() As String
        Return ""
    End Function

End Class
