''' <summary>
''' Mode property flags, all False at start; unlike the other property classes, this constructor
''' itself adds "mode" as the supported name.
''' </summary>
<Serializable>
Public Class Cls_ModeControllerProperties

    Public Property supported As List(Of Cls_Supported) = New List(Of Cls_Supported)
    Public Property proactivelyReported As Boolean = False
    Public Property retrievable As Boolean = False
    Public Property nonControllable As Boolean = False

    Public Sub New()
        supported.Add(New Cls_Supported("mode"))
    End Sub

End Class

''' <summary>
''' Mode configuration: not ordered by default, with an empty list of supported modes.
''' </summary>
<Serializable>
Public Class Cls_ModeControllerConfiguration
    Public Property ordered As Boolean = False
    Public Property supportedModes As List(Of Cls_SupportedModes) = New List(Of Cls_SupportedModes)

End Class
