''' <summary>
''' Serializable configuration holding a supported range and an array of presets.
''' </summary>
<Serializable()>
Public Class Cls_Configuration

    Public Property supportedRange As Cls_SupportedRange

    Public Property presets As Cls_Preset()

End Class
