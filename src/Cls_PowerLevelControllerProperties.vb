''' <summary>
''' Power level flags, all False at start; the supported list stays empty until the capability adds
''' "powerLevel".
''' </summary>
<Serializable>
Public Class Cls_PowerLevelControllerProperties

    Public Property supported As List(Of Cls_Supported) = New List(Of Cls_Supported)
    Public Property proactivelyReported As Boolean = False
    Public Property retrievable As Boolean = False
    Public Property nonControllable As Boolean = False

End Class
