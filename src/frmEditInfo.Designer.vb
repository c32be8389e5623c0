<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditInfo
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
        Me.tbxINFO = New System.Windows.Forms.TextBox()
        Me.cmbCancelUpdate = New System.Windows.Forms.Button()
        Me.cmbApply = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbxINFO
        '
        Me.tbxINFO.AcceptsReturn = True
        Me.tbxINFO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxINFO.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxINFO.Location = New System.Drawing.Point(23, 46)
        Me.tbxINFO.Multiline = True
        Me.tbxINFO.Name = "tbxINFO"
        Me.tbxINFO.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxINFO.Size = New System.Drawing.Size(560, 291)
        Me.tbxINFO.TabIndex = 0
        '
        'cmbCancelUpdate
        '
        Me.cmbCancelUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCancelUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCancelUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCancelUpdate.Location = New System.Drawing.Point(315, 382)
        Me.cmbCancelUpdate.Name = "cmbCancelUpdate"
        Me.cmbCancelUpdate.Size = New System.Drawing.Size(157, 72)
        Me.cmbCancelUpdate.TabIndex = 1
        Me.cmbCancelUpdate.Text = "Cancel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Update"
        Me.cmbCancelUpdate.UseVisualStyleBackColor = False
        '
        'cmbApply
        '
        Me.cmbApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbApply.Location = New System.Drawing.Point(43, 382)
        Me.cmbApply.Name = "cmbApply"
        Me.cmbApply.Size = New System.Drawing.Size(157, 72)
        Me.cmbApply.TabIndex = 2
        Me.cmbApply.Text = "Apply" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Update"
        Me.cmbApply.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(50, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Edit the 'INFO' text here "
        '
        'frmEditInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 471)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbApply)
        Me.Controls.Add(Me.cmbCancelUpdate)
        Me.Controls.Add(Me.tbxINFO)
        Me.Name = "frmEditInfo"
        Me.Text = "Edit INFO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbxINFO As System.Windows.Forms.TextBox
    Friend WithEvents cmbCancelUpdate As System.Windows.Forms.Button
    Friend WithEvents cmbApply As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
