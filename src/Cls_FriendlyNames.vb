Imports System.Text.Json
Imports System.Text.Json.Serialization
<Serializable>
Public Class Cls_FriendlyNames

''' <summary>
''' The attribute supplies the "@" key, which a property name cannot contain.
''' </summary>
<JsonPropertyName("@type")>
    Public Property type As String
    ''' <summary>
    ''' Created inline, so the constructor can fill it directly.
    ''' </summary>
    Public Property value As Cls_Value = New Cls_Value()


    Public Sub New(ByVal m_type As e_FriendlyName_Type, ByVal m_value As String)

        ' Only ASSET sets assetId; every other kind becomes text with a fixed German locale.
        If (m_type = e_FriendlyName_Type.ASSET) Then
            type = "asset"
            value.assetId = m_value
        Else
            type = "text"
            value.text = m_value
            value.locale = "de-DE"
        End If

    End Sub

End Class

<Serializable>
Public Class Cls_Value
    Public Property assetId As String
    Public Property text As String
    Public Property locale As String
End Class
