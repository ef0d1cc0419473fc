''' <summary>
''' Describes the percentage capability: the constructor sets the interface name and adds
''' "percentage" as its one supported property; AlexaDirectives is only blanks, and AlexaExamples
''' gives three German lines.
''' </summary>
<Serializable>
Public Class Cls_PercentageControllerCapability
    Inherits Cls_Capability
    Public Property properties As Cls_PercentageControllerProperties = New Cls_PercentageControllerProperties()
    Public AlexaDirectives As String = "  "

    Public Sub New()
        [interface] = "Alexa.PercentageController"

        properties.supported.Add(New Cls_Supported("percentage"))
    End Sub

   

    Public Function AlexaExamples() As String
        Dim a As String
        a = "Alexa, stelle $$ auf Anzahl Prozent." + vbCrLf
        a += "Alexa, erhelle $$ um 10 Prozent." + vbCrLf
        a += "Alexa, reduziere $$ um 20 Prozent."
        Return a
    End Function


End Class
