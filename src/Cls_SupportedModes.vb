<Serializable>
Public Class Cls_SupportedModes

    Public Property value As String
    ''' <summary>
    ''' Each mode has its own friendly names.
    ''' </summary>
    Public Property modeResources As Cls_ModeResources = New Cls_ModeResources()

End Class
