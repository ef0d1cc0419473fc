''' <summary>
''' Keeps the input capability's chosen inputs and mirrors them in a ListView. FillListView lists
''' every name in All_Inputs and checks those found in Inputs, and HandleListviewCheck rebuilds
''' Inputs from the checked items. Only Inputs is serialized, and lv must be set before either call
''' has any effect.
''' </summary>
<Serializable>
Public Class Cls_InputControllerCapability
    Inherits Cls_Capability

    Public Property Inputs As List(Of Cls_InputControllerInputs) = New List(Of Cls_InputControllerInputs)

    <NonSerialized>
    Public lv As ListView

    ''' <summary>
    ''' True during FillListView, so a HandleListviewCheck call made then does nothing instead of
    ''' rebuilding Inputs from a half-filled list.
    ''' </summary>
    <NonSerialized>
    Private ListviewInit As Boolean = False


    Public Sub New()
        [interface] = "Alexa.InputController"
    End Sub

    Public Sub FillListView()
        If Not IsNothing(lv) Then
            ListviewInit = True
            lv.Items.Clear()

            For Each ii As String In All_Inputs
                lv.Items.Add(ii).Name = ii
            Next
            For Each x_input As Cls_InputControllerInputs In Inputs
                ' Each saved name must match an item added above, because indexing the empty array
                ' that Find returns otherwise throws.
                lv.Items.Find(x_input.name, True)(0).Checked = True
            Next
            ListviewInit = False
        End If
    End Sub

    Public Sub HandleListviewCheck()
        If Not ListviewInit Then
            If Not IsNothing(lv) Then
                Inputs.Clear()
                For Each x As ListViewItem In lv.Items
                    If x.Checked Then
                        Inputs.Add(New Cls_InputControllerInputs(x.Text))
                    End If
                Next
            End If
        End If
    End Sub

    Public Function AlexaExamples() As String
        Return ""
    End Function

End Class

<Serializable>
Public Class Cls_InputControllerInputs
    Public Sub New(ByVal n As String)
        name = n
    End Sub
    Public Property name As String

    
End Class
