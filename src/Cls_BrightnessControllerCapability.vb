''' <summary>
''' Describes the brightness capability: the constructor sets the interface name and adds
''' "brightness" as its one supported property, while AlexaDirectives holds sample directive text
''' for SetBrightness and AdjustBrightness.
''' </summary>
<Serializable>
Public Class Cls_BrightnessControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_BrightnessControllerProperties = New Cls_BrightnessControllerProperties()
    Public AlexaDirectives As String = "   name: SetBrightness" + vbCrLf + _
        "Payload.brightness: 50" + vbCrLf + _
        "      Or: " + vbCrLf + _
        "   name: AdjustBrightness" + vbCrLf + _
        "Payload.brightnessDelta: -25"


    Public Sub New()
        [interface] = "Alexa.BrightnessController"

        properties.supported.Add(New Cls_Supported("brightness"))
    End Sub


    ''' <summary>
    ''' Joins four German sample phrases, each containing $$, with CRLF between them and none after
    ''' the last.
    ''' </summary>
    Public Function AlexaExamples() As String
        Dim a As String
        a = "Alexa, stelle $$ auf fünfzig prozent" + vbCrLf
        a += "Alexa, dimme $$ fünfundzwanzig prozent" + vbCrLf
        a += "Alexa, $$ heller" + vbCrLf
        a += "Alexa, $$ dunkler"
        Return a
    End Function


End Class
