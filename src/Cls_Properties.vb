''' <summary>
''' Serializable property settings: the supported names plus reporting, retrieval and control flags.
''' </summary>
<Serializable()>
Public Class Cls_Properties
    Public Property supported As Cls_Supported()

    Public Property proactivelyReported As Boolean

    Public Property retrievable As Boolean
    Public Property nonControllable As Boolean

End Class
