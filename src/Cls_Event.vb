''' <summary>
''' Cls_event, Cls_Header and Cls_Payload nest into the event part of the discovery answer. A new
''' header already names Alexa.Discovery, Discover.Response and payload version 3, so only messageId
''' and the endpoints still need filling.
''' </summary>
<Serializable()>
Public Class Cls_event

    Public Property header As Cls_Header

    Public Property payload As Cls_Payload
End Class

<Serializable()>
Public Class Cls_Header
    Public Property [namespace] As String = "Alexa.Discovery"
    Public Property name As String = "Discover.Response"
    Public Property payloadVersion As String = "3"
    ''' <summary>
    ''' Set by Cls_ResponseObjects.GenerateMessageId.
    ''' </summary>
    Public Property messageId As String
End Class

<Serializable()>
Public Class Cls_Payload
    Public Property endpoints As List(Of Cls_Endpoint) = New List(Of Cls_Endpoint)

    Public Sub AddEndpoint(d As Cls_Endpoint)
        endpoints.Add(d)
    End Sub
End Class
