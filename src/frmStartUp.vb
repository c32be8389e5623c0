''' <summary>
''' Closes this startup form when its DONE button is clicked.
''' </summary>
Public Class frmStartUp

    Private Sub cmbDONE_Click(sender As Object, e As EventArgs) Handles cmbDONE.Click
        Me.Close()
    End Sub
End Class
