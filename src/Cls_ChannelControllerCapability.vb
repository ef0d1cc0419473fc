''' <summary>
''' Describes the channel capability: the constructor sets the interface name and adds "channel" as
''' its one supported property, and AlexaDirectives shows a ChangeChannel sample given by number or
''' by count.
''' </summary>
<Serializable>
Public Class Cls_ChannelControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_ChannelControllerProperties = New Cls_ChannelControllerProperties()
    Public AlexaDirectives As String = "   name: ChangeChannel" + vbCrLf + _
        "Payload: channel.number: '1234'" + vbCrLf + _
        "      Or channelCount: -5"

Public Sub New()
        [interface] = "Alexa.ChannelController"

        properties.supported.Add(New Cls_Supported("channel"))
    End Sub


    Public Function AlexaExamples() As String
        Return ""
    End Function

End Class
