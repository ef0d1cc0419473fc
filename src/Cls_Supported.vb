''' <summary>
''' Serializable entry holding one name, which the constructor requires.
''' </summary>
<Serializable()>
Public Class Cls_Supported

    Public Property name As String

    Public Sub New(n As String)
        name = n
    End Sub
End Class
