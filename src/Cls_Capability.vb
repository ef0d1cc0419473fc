''' <summary>
''' Base of every *ControllerCapability class: the members that Cls_NoneCapability holds for the
''' plain Alexa interface, declared by ICapabilyInterface.
''' </summary>
<Serializable>
Public Class Cls_Capability
    Implements ICapabilyInterface

    Public Property type As String = "AlexaInterface" Implements ICapabilyInterface.type
    Public Property [interface] As String = "Alexa" Implements ICapabilyInterface.interface
    Public Property version As String = "3" Implements ICapabilyInterface.version
    Public AlexaHelpPage As String

    Public MyClassname As String

    Public Sub Set_HelpPage(ByVal s As String)
        AlexaHelpPage = s
    End Sub

    Public Function GetClassName() As String Implements ICapabilyInterface.GetClassName
        Return MyClassname
    End Function

    ''' <summary>
    ''' Returns the name passed in, so the call can be used inside an expression.
    ''' </summary>
    Public Function SetClassName(ByVal s As String) As String Implements ICapabilyInterface.SetClassName
        MyClassname = s
        Return s
    End Function

End Class
