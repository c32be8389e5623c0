''' <summary>
''' Lets the user edit the description text of one entry in the shared TP_RegKeys array. Apply
''' writes the edited text back into that entry and marks frmShowKeys as changed. Cancel closes
''' without touching the array.
''' </summary>
Public Class frmEditInfo
    Private KEYix As Integer

    Private Sub frmEditINFO_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The caller must put the entry's index in Tag before showing the form, because CInt fails
        ' on a non-numeric Tag.
        KEYix = CInt(Me.Tag)
        tbxINFO.Text = TP_RegKeys(KEYix).rkDesc
        'ensure it is at the TOP line when the form loads
        tbxINFO.SelectionStart = 0
        Label1.Text = "Edit the 'INFO' text for KEY: " & TP_RegKeys(KEYix).rkKeyname
    End Sub

    Private Sub cmbCancelUpdate_Click(sender As System.Object, e As System.EventArgs) Handles cmbCancelUpdate.Click
        Me.Close()
    End Sub

    Private Sub cmbApply_Click(sender As System.Object, e As System.EventArgs) Handles cmbApply.Click
        Dim tempTPRegKey As typeTP_RegKey
        tempTPRegKey = TP_RegKeys(KEYix)
        tempTPRegKey.rkDesc = tbxINFO.Text
        TP_RegKeys(KEYix) = tempTPRegKey
        My.Forms.frmShowKeys.DataChanged = True
        Me.Close()
    End Sub
End Class
