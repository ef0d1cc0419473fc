''' <summary>
''' Contract for capability classes: type, interface and version strings, plus getting and setting a
''' class name.
''' </summary>
Public Interface ICapabilyInterface
    Property type As String
    Property [interface] As String
    Property version As String
    Function GetClassName() As String
    Function SetClassName(s As String) As String
End Interface
