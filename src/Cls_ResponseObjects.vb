Imports System.Text.Json.Serialization
Imports System.Text.Json
<Serializable()>
Public Class Cls_ResponseObjects

    ''' <summary>
    ''' Serializes this object's whole graph with the options the caller passes, so NiceJSON or
    ''' TransferJSON decide indentation and whether null properties are written.
    ''' </summary>
    Public Function CreateJSON(Soption As JsonSerializerOptions)
        Return JsonSerializer.Serialize(Me, Soption)
    End Function

    ''' <summary>
    ''' event and its header must already exist, otherwise this throws NullReferenceException.
    ''' </summary>
    Public Sub GenerateMessageId()
        [event].header.messageId = Guid.NewGuid.ToString()
    End Sub

    Public Property [event] As Cls_event
End Class
