Imports System.Text.Json.Serialization
''' <summary>
''' Root of the request body that ProcessRequest parses; property names must match the JSON keys
''' exactly.
''' </summary>
<Serializable()>
Public Class cAlexaRequest

    Public Property directive As cdirective

End Class

<Serializable()>
Public Class cdirective

    Public Property header As cHeader

    Public Property payload As cpayload
End Class

''' <summary>
''' Of these fields, ProcessRequest reads only namespace, to recognise discovery.
''' </summary>
<Serializable()>
Public Class cHeader
    Public Property [namespace] As String
    Public Property instance As String
    Public Property name As String
    Public Property correlationToken As String
    Public Property payloadVersion As String
    Public Property messageId As String
End Class

<Serializable()>
Public Class cpayload
    Public Property scope As cscope
End Class

Public Class cscope
    Public Property type As String
    Public Property token As String
End Class
