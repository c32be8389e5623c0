''' <summary>
''' Shows the current value of one TP_RegKeys entry, chosen by the index in Tag, and passes the
''' user's replacement back through the shared NewRegValue. Load copies the entry's key name, value
''' and kind into fields before InitForm fills the labels from them.
''' </summary>
Public Class frmGetNewKeyVALUE
    Private tKEY As String
    Private tValue As String
    Private KEYix As Integer
    Private tKIND As String
    Private Sub frmGetNewKeyVALUE_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        KEYix = CInt(Me.Tag)
        tKEY = TP_RegKeys(KEYix).rkKeyname
        tValue = TP_RegKeys(KEYix).rkValue
        tKIND = TP_RegKeys(KEYix).rkValueType_STRING
        InitForm()
    End Sub

    Private Sub cmbOK_Click(sender As System.Object, e As System.EventArgs) Handles cmbOK.Click
        NewRegValue = tbxNEW.Text
        Me.Close()
    End Sub

    Private Sub cmbCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmbCancel.Click
        ' A fixed marker string lets the caller tell a cancel apart from any entered value, even
        ' an empty one.
        NewRegValue = "CaNcElLeD"
        Me.Close()
    End Sub
    Private Sub InitForm()
        lblMSG.Text = "Change the VALUE for TP Registry KEY: '" & tKEY & "'" & vbCrLf
        lblKIND.Text = "(ValueKind = '" & tKIND & "' - this cannot be changed)"
        lblOLD.Text = "Current VALUE for " & tKEY
        tbxOldValue.Text = tValue
        lblNEW.Text = "Enter new VALUE for " & tKEY
    End Sub
End Class
