''' <summary>
''' Stands alone rather than inheriting Cls_Capability, with the fixed interface "Alexa" and version
''' "3". Each instance gets a fresh GUID in uid and a second one in _uid, and SetClassName stores a
''' name that GetClassName returns.
''' </summary>
<Serializable>
Public Class Cls_NoneCapability
    Public uid As String
    Public Property type As String = "AlexaInterface"
    Public Property [interface] As String = "Alexa"
    Public Property version As String = "3"
    Public AlexaHelpPage As String

    Private _uid As String = Guid.NewGuid.ToString

    Public MyClassname As String

Public Sub New()
        uid = Guid.NewGuid.ToString
    End Sub

    Public Sub Set_HelpPage(ByVal s As String)
        AlexaHelpPage = s
    End Sub
    Public Function GetClassName() As String
        Return MyClassname
    End Function

    Public Function SetClassName(ByVal s As String) As String
        MyClassname = s
        Return s
    End Function

    Public Function AlexaExamples() As String
        Return ""
    End Function




End Class
