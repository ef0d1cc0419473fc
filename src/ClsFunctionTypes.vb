' Describes one selectable function type: a display name, the name of a capability class, and
' whether more than one may be added. CreateNew turns the stored class-name string into a new
' instance of the matching capability class. It then passes that same name to the new object
' through SetClassName before returning it.
Imports AlexaDeviceGenerator.Cls_BrightnessControllerCapability
Imports AlexaDeviceGenerator.Cls_ChannelControllerCapability
Imports AlexaDeviceGenerator.Cls_ColorControllerCapability
Imports AlexaDeviceGenerator.Cls_ColorTemperatureControllerCapability
Imports AlexaDeviceGenerator.Cls_InputControllerCapability
Imports AlexaDeviceGenerator.Cls_ModeControllerCapability
Imports AlexaDeviceGenerator.Cls_PercentageControllerCapability
Imports AlexaDeviceGenerator.Cls_PowerControllerCapability
Imports AlexaDeviceGenerator.Cls_PowerLevelControllerCapabilty
Imports AlexaDeviceGenerator.Cls_ThermostatControllerCapability
Public Class ClsFunctionTypes

    Public DisplayName As String
    Public FunctionClass As String
    Public MultipleAllowed As Boolean

    Public Sub New(pDisplayName As String, pFunctionClass As String, pMultipleAllowed As Boolean)

        Me.DisplayName = pDisplayName
        FunctionClass = pFunctionClass
        MultipleAllowed = pMultipleAllowed

    End Sub

    ''' <summary>
    ''' Declared with no return type, so it returns Object. The argument s is not read.
    ''' FunctionClass must equal one of the class names listed below.
    ''' </summary>
    Public Function CreateNew(s As String)

        Dim FC As Object = Nothing

        Select Case FunctionClass

            Case "Cls_BrightnessControllerCapability"

                FC = New Cls_BrightnessControllerCapability

            Case "Cls_ChannelControllerCapability"

                FC = New Cls_ChannelControllerCapability

            Case "Cls_ColorControllerCapability"

                FC = New Cls_ColorControllerCapability

            Case "Cls_ColorTemperatureControllerCapability"

                FC = New Cls_ColorTemperatureControllerCapability

            Case "Cls_PowerControllerCapability"

                FC = New Cls_PowerControllerCapability

            Case "Cls_PercentageControllerCapability"

                FC = New Cls_PercentageControllerCapability

            Case "Cls_PowerLevelControllerCapabilty"

                FC = New Cls_PowerLevelControllerCapabilty

            Case "Cls_ThermostatControllerCapability"

                FC = New Cls_ThermostatControllerCapability

            Case "Cls_InputControllerCapability"

                FC = New Cls_InputControllerCapability

            Case "Cls_ModeControllerCapability"

                FC = New Cls_ModeControllerCapability

            Case "Cls_NoneCapability"

                FC = New Cls_NoneCapability

            ' An unrecognised name shows a message box and returns Nothing without calling
            ' SetClassName, so callers must check for Nothing.
            Case Else

                MsgBox("Unknown Controller: " & FunctionClass)
                Return Nothing

        End Select


        ' FC is typed Object, so SetClassName is late-bound: it is resolved at run time on
        ' whichever class was created.
        FC.SetClassName(FunctionClass)

        Return FC

    End Function

End Class
