<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbDONE = New System.Windows.Forms.Button()
        Me.cmbOther = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbDONE
        '
        Me.cmbDONE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbDONE.Location = New System.Drawing.Point(372, 18)
        Me.cmbDONE.Name = "cmbDONE"
        Me.cmbDONE.Size = New System.Drawing.Size(71, 48)
        Me.cmbDONE.TabIndex = 0
        Me.cmbDONE.Text = "Done"
        Me.cmbDONE.UseVisualStyleBackColor = False
        '
        'cmbOther
        '
        Me.cmbOther.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmbOther.Location = New System.Drawing.Point(372, 127)
        Me.cmbOther.Name = "cmbOther"
        Me.cmbOther.Size = New System.Drawing.Size(71, 48)
        Me.cmbOther.TabIndex = 1
        Me.cmbOther.Text = "Other"
        Me.cmbOther.UseVisualStyleBackColor = False
        '
        'frmStartUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 434)
        Me.Controls.Add(Me.cmbOther)
        Me.Controls.Add(Me.cmbDONE)
        Me.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmStartUp"
        Me.Text = "StartUp"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbDONE As System.Windows.Forms.Button
    Friend WithEvents cmbOther As System.Windows.Forms.Button
End Class
