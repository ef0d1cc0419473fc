''' <summary>
''' Dialog for one Cls_SupportedModes value: the caller sets sm and then calls Init; OK writes the
''' text back, Cancel leaves sm unchanged, and both dispose the form.
''' </summary>
Public Class frm_NewSupportedMode

    Public sm As Cls_SupportedModes

    Public Sub Init()
        TextBox1.Text = sm.value
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        sm.value = TextBox1.Text
        DialogResult = System.Windows.Forms.DialogResult.OK
        MyBase.Dispose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        MyBase.Dispose()
    End Sub
End Class
