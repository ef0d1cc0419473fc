''' <summary>
''' Serializable holder for a preset's friendly names, stored as untyped objects.
''' </summary>
<Serializable()>
Public Class Cls_PresetResources

    Public Property friendlyNames As Object()
End Class
