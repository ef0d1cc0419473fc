''' <summary>
''' Holds a list of friendly names, empty on creation.
''' </summary>
<Serializable>
Public Class Cls_ModeResources

    Public Property friendlyNames As List(Of Cls_FriendlyNames) = New List(Of Cls_FriendlyNames)

End Class
