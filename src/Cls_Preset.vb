''' <summary>
''' Serializable preset that pairs an integer range value with its resources.
''' </summary>
<Serializable()>
Public Class Cls_Preset

    Public Property rangeValue As Integer

    Public Property presetResources As Cls_PresetResources
End Class
