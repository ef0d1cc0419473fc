<Serializable>
Public Class Cls_BrightnessControllerProperties

    Public Property supported As List(Of Cls_Supported) = New List(Of Cls_Supported)
    Public Property proactivelyReported As Boolean = False
    Public Property retrievable As Boolean = False
    ''' <summary>
    ''' Unlike the other property classes, this is a TriState, not a Boolean. The devices file keeps
    ''' it so; the JSON carries it as the Boolean below, as in the other property classes.
    ''' </summary>
    <System.Text.Json.Serialization.JsonIgnore>
    Public Property nonControllable As TriState = TriState.False
    <System.Text.Json.Serialization.JsonPropertyName("nonControllable")>
    Public ReadOnly Property nonControllableFlag As Boolean
        Get
            Return nonControllable = TriState.True
        End Get
    End Property
End Class
