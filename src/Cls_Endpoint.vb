''' <summary>
''' One device as Alexa's discovery answer lists it.
''' </summary>
<Serializable()>
Public Class Cls_Endpoint
    Public Property endpointId As String
    Public Property friendlyName As String
    Public Property description As String
    Public Property manufacturerName As String
    ''' <summary>
    ''' Keys of Globals.AllCategories, e.g. "LIGHT".
    ''' </summary>
    Public Property displayCategories As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Typed As Object so that System.Text.Json writes each capability with its own properties.
    ''' </summary>
    Public Property capabilities As List(Of Object) = New List(Of Object)

    ''' <summary>
    ''' A field, so it stays out of the JSON; only enabled devices are answered.
    ''' </summary>
    Public enabled As Boolean = True
End Class
