''' <summary>
''' Thermostat property flags, all False at start; the supported list stays empty until the
''' capability adds its four names.
''' </summary>
<Serializable>
Public Class Cls_ThermostatControllerProperties

    Public Property supported As List(Of Cls_Supported) = New List(Of Cls_Supported)
    Public Property proactivelyReported As Boolean = False
    Public Property retrievable As Boolean = False
    Public Property nonControllable As Boolean = False

End Class

''' <summary>
''' Scheduling is on by default, and the mode list starts empty.
''' </summary>
<Serializable>
Public Class Cls_ThermostatControllerConfiguration
    Public Property supportsScheduling As Boolean = True
    Public Property supportedModes As List(Of String) = New List(Of String)

End Class
