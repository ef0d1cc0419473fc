''' <summary>
''' Lists the friendly names held in lfn, which the caller must set before loading. initFN rebuilds
''' the ListView from lfn and tags each row with its object. Delete removes the selected row's
''' object from lfn. New creates a text entry, edits it in FrmNewFriendlyName and adds it only if
''' the dialog returns OK.
''' </summary>
Public Class Frm_FriendlyNames

    Public lfn As List(Of Cls_FriendlyNames)

    Private Sub Frm_FriendlyNames_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        initFN()
    End Sub

    Public Sub initFN()
        ListView1.Items.Clear()
        For Each fn In lfn
            Dim lvi As ListViewItem
            ' Only "asset" entries show their asset ID; every other type shows its text.
            If fn.type = "asset" Then
                lvi = ListView1.Items.Add(fn.value.assetId)
            Else
                lvi = ListView1.Items.Add(fn.value.text)
            End If

            ' The tag is how btnDelete finds the object to remove from lfn.
            lvi.Tag = fn
        Next
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        Dim fn As Cls_FriendlyNames = ListView1.SelectedItems(0).Tag
        lfn.Remove(fn)

        initFN()
    End Sub

    Private Sub btnNeu_Click(sender As Object, e As EventArgs) Handles btnNeu.Click
        Dim fn As Cls_FriendlyNames = New Cls_FriendlyNames(e_FriendlyName_Type.text, "Test")

        Dim frm As FrmNewFriendlyName = New FrmNewFriendlyName
        frm.fn = fn

        If frm.ShowDialog = DialogResult.OK Then
            lfn.Add(fn)
            initFN()
        End If

    End Sub
End Class
