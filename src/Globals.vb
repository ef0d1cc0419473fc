Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text.Json
Imports NetFwTypeLib
''' <summary>
''' Shared program state: myResponses holds the device list that Webserver2 answers discovery with,
''' and the two option sets decide how that answer is written.
''' </summary>
Module Globals 'Global Variables

    Public myResponses As Cls_ResponseObjects
    Public MyJson As String
    Public AllCategories As New Dictionary(Of String, String)
    Public ImplementedFunctions As New Dictionary(Of String, ClsFunctionTypes)
    Public All_Inputs As New List(Of String)
    Public NiceJSON As New JsonSerializerOptions
    Public TransferJSON As New JsonSerializerOptions

    ''' <summary>
    ''' Fills the lookup tables and JSON options, so it must run before they are used; a second call
    ''' throws ArgumentException because Dictionary.Add rejects a key that is already present.
    ''' </summary>
    Sub Init()
        ' NiceJSON gives indented output for display, TransferJSON gives compact output for
        ' sending, and both leave out properties whose value is Nothing.
        NiceJSON.WriteIndented = True
        NiceJSON.IgnoreNullValues = True
        TransferJSON.IgnoreNullValues = True
        ' Keys are the category codes; values are the German labels shown to the user.
        AllCategories.Add("CAMERA", "Kamera")
        AllCategories.Add("CONTACT_SENSOR", "Kontakt-Sensor")
        AllCategories.Add("DOOR", "Tür")
        AllCategories.Add("DOORBELL", "Türklingel")
        AllCategories.Add("FAN", "Lüfter")
        AllCategories.Add("LIGHT", "Licht")
        AllCategories.Add("MICROWAVE", "Microwelle")
        AllCategories.Add("MOTION_SENSOR", "Bewegungsmelder")
        AllCategories.Add("OTHER", "Sonstiges")
        AllCategories.Add("SECURITY_PANEL", "Sicherheitspanel")
        AllCategories.Add("SMARTLOCK", "Verriegelung")
        AllCategories.Add("SMARTPLUG", "Smartplug")
        AllCategories.Add("SPEAKER", "Lautsprecher")
        AllCategories.Add("SWITCH", "Schalter")
        AllCategories.Add("TEMPERATURE_SENSOR", "Temperaturfühler")
        AllCategories.Add("THERMOSTAT", "Thermostat")
        AllCategories.Add("TV", "Fernseher")
        AllCategories.Add("SCENE_TRIGGER", "Scene")
        AllCategories.Add("ACTIVITY_TRIGGER", "Scene mit Reihenfolge")
        AllCategories.Add("INTERIOR_BLIND", "Jalousienen")
        AllCategories.Add("GARAGE_DOOR", "Garagentür")

        All_Inputs.AddRange(New String() {"AUX 1", "AUX 2", "AUX 3", "AUX 4", "AUX 5", "AUX 6", "AUX 7", "BLURAY", "CABLE", "CD", "COAX 1", "COAX 2", "COMPOSITE 1", "DVD", "GAME", "HD RADIO", "HDMI 1", "HDMI 2", "HDMI 3", "HDMI 4", "HDMI 5", "HDMI 6", "HDMI 7", "HDMI 8", "HDMI 9", "HDMI 10", "HDMI ARC", "INPUT 1", "INPUT 2", "INPUT 3", "INPUT 4", "INPUT 5", "INPUT 6", "INPUT 7", "INPUT 8", "INPUT 9", "INPUT 10", "IPOD", "LINE 1", "LINE 2", "LINE 3", "LINE 4", "LINE 5", "LINE 6", "LINE 7", "MEDIA PLAYER", "OPTICAL 1", "OPTICAL 2", "PHONO", "PLAYSTATION", "PLAYSTATION 3", "PLAYSTATION 4", "SATELLITE", "SMARTCAST", "TUNER", "TV", "USB DAC", "VIDEO 1", "VIDEO 2", "VIDEO 3", "XBOX"})

        ' Keyed by capability class name; only the mode controller is registered with the
        ' multi-usable flag set.
        AddImpementedFunction("Cls_BrightnessControllerCapability", "Helligkeits Regler")
        AddImpementedFunction("Cls_ChannelControllerCapability", "Kanal Regler")
        AddImpementedFunction("Cls_ColorControllerCapability", "Farb Regler")
        AddImpementedFunction("Cls_ColorTemperatureControllerCapability", "Farb Temperatur Regler")
        AddImpementedFunction("Cls_PowerControllerCapability", "An Aus")
        AddImpementedFunction("Cls_PercentageControllerCapability", "Prozent Regler")
        AddImpementedFunction("Cls_PowerLevelControllerCapabilty", "Power Level")
        AddImpementedFunction("Cls_ThermostatControllerCapability", "Thermostat Regler")
        AddImpementedFunction("Cls_InputControllerCapability", "Input Auswahl")
        AddImpementedFunction("Cls_ModeControllerCapability", "Mode Regler", True)

    End Sub

    ''' <summary>
    ''' Stores a ClsFunctionTypes built from display name, class name and flag under the class name,
    ''' so registering the same class twice throws.
    ''' </summary>
    Private Sub AddImpementedFunction(ClassName As String, Displayname As String, Optional MultiUsable As Boolean = False)
        ImplementedFunctions.Add(ClassName, New ClsFunctionTypes(Displayname, ClassName, MultiUsable))
    End Sub

    ''' <summary>
    ''' Writes the whole myResponses graph in binary form; FileMode.Create replaces an existing
    ''' file, and FileShare.None keeps other openers out until the stream closes.
    ''' </summary>
    Public Sub Serialize(file As String)
        Dim formatter As New BinaryFormatter()

        Using stream As Stream = New FileStream(file, FileMode.Create, FileAccess.Write, FileShare.None)
            formatter.Serialize(stream, myResponses)
        End Using
    End Sub

    Public Sub DeSerialize(file As String)
        ' Cleared first, so a failed read leaves Nothing rather than the previously loaded
        ' devices.
        myResponses = Nothing
        Dim formatter As New BinaryFormatter() With {.Binder = New DevicesFileBinder}
        Using stream As Stream = New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' CType throws InvalidCastException when the file's root object is not a
            ' Cls_ResponseObjects.
            myResponses = CType(formatter.Deserialize(stream), Cls_ResponseObjects)
        End Using
    End Sub

    ''' <summary>
    ''' Lets the devices file make only this program's classes, the lists that hold them and plain
    ''' values; any other class is refused before it is made.
    ''' </summary>
    Private Class DevicesFileBinder
        Inherits Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' A name that cannot be resolved or is not allowed raises SerializationException, which
        ''' stops loading before any object of that type is built.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName)
            If t Is Nothing OrElse Not Allowed(t) Then Throw New Runtime.Serialization.SerializationException("Not allowed in the devices file: " & typeName)
            Return t
        End Function

        Private Shared Function Allowed(t As Type) As Boolean
            ' Arrays are judged by their element type, recursively, so Cls_Supported() passes
            ' exactly when Cls_Supported does.
            If t.IsArray Then Return Allowed(t.GetElementType)
            ' Of generic types only List(Of T) is accepted, and only when every type argument
            ' passes: List(Of String) passes, Dictionary(Of String, String) is refused.
            If t.IsGenericType Then Return t.GetGenericTypeDefinition Is GetType(List(Of )) AndAlso t.GetGenericArguments.All(AddressOf Allowed)
            ' Any other type passes only if it comes from this program's assembly or is a
            ' primitive, String, Object or TriState.
            Return t.Assembly Is GetType(Cls_ResponseObjects).Assembly OrElse t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Object) OrElse t Is GetType(TriState)
        End Function
    End Class

    Public Sub test(mc As Cls_ModeControllerCapability)

    End Sub

End Module
