<Serializable>
Public Class Cls_BrightnessControllerProperties

    Public Property supported As List(Of Cls_Supported) = New List(Of Cls_Supported)
    Public Property proactivelyReported As Boolean = False
    Public Property retrievable As Boolean = False
    ''' <summary>
    ''' Unlike the other property classes, this is a TriState, not a Boolean.
    ''' </summary>
    Public Property nonControllable As TriState = TriState.False
End Class
