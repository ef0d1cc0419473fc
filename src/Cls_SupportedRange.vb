''' <summary>
''' Serializable integer range given by minimum, maximum and precision.
''' </summary>
<Serializable()>
Public Class Cls_SupportedRange
    Public Property minimumValue As Integer
    Public Property maximumValue As Integer
    Public Property precision As Integer
End Class
