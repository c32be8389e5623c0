<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetNewKeyVALUE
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
        Me.cmbOK = New System.Windows.Forms.Button()
        Me.cmbCancel = New System.Windows.Forms.Button()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.tbxOldValue = New System.Windows.Forms.TextBox()
        Me.tbxNEW = New System.Windows.Forms.TextBox()
        Me.lblNEW = New System.Windows.Forms.Label()
        Me.lblOLD = New System.Windows.Forms.Label()
        Me.lblKIND = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmbOK
        '
        Me.cmbOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOK.Location = New System.Drawing.Point(32, 442)
        Me.cmbOK.Name = "cmbOK"
        Me.cmbOK.Size = New System.Drawing.Size(113, 36)
        Me.cmbOK.TabIndex = 0
        Me.cmbOK.Text = "OK"
        Me.cmbOK.UseVisualStyleBackColor = False
        '
        'cmbCancel
        '
        Me.cmbCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCancel.Location = New System.Drawing.Point(311, 442)
        Me.cmbCancel.Name = "cmbCancel"
        Me.cmbCancel.Size = New System.Drawing.Size(113, 36)
        Me.cmbCancel.TabIndex = 1
        Me.cmbCancel.Text = "CANCEL"
        Me.cmbCancel.UseVisualStyleBackColor = False
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSG.Location = New System.Drawing.Point(11, 9)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(63, 20)
        Me.lblMSG.TabIndex = 3
        Me.lblMSG.Text = "Label1"
        '
        'tbxOldValue
        '
        Me.tbxOldValue.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOldValue.Location = New System.Drawing.Point(15, 108)
        Me.tbxOldValue.Multiline = True
        Me.tbxOldValue.Name = "tbxOldValue"
        Me.tbxOldValue.ReadOnly = True
        Me.tbxOldValue.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxOldValue.Size = New System.Drawing.Size(629, 115)
        Me.tbxOldValue.TabIndex = 4
        '
        'tbxNEW
        '
        Me.tbxNEW.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNEW.Location = New System.Drawing.Point(12, 291)
        Me.tbxNEW.Multiline = True
        Me.tbxNEW.Name = "tbxNEW"
        Me.tbxNEW.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxNEW.Size = New System.Drawing.Size(629, 115)
        Me.tbxNEW.TabIndex = 5
        '
        'lblNEW
        '
        Me.lblNEW.AutoSize = True
        Me.lblNEW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNEW.Location = New System.Drawing.Point(17, 268)
        Me.lblNEW.Name = "lblNEW"
        Me.lblNEW.Size = New System.Drawing.Size(139, 20)
        Me.lblNEW.TabIndex = 6
        Me.lblNEW.Text = "Enter new VALUE"
        '
        'lblOLD
        '
        Me.lblOLD.AutoSize = True
        Me.lblOLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOLD.Location = New System.Drawing.Point(17, 85)
        Me.lblOLD.Name = "lblOLD"
        Me.lblOLD.Size = New System.Drawing.Size(100, 20)
        Me.lblOLD.TabIndex = 7
        Me.lblOLD.Text = "OLD VALUE"
        '
        'lblKIND
        '
        Me.lblKIND.AutoSize = True
        Me.lblKIND.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKIND.Location = New System.Drawing.Point(39, 29)
        Me.lblKIND.Name = "lblKIND"
        Me.lblKIND.Size = New System.Drawing.Size(51, 17)
        Me.lblKIND.TabIndex = 8
        Me.lblKIND.Text = "Label1"
        '
        'frmGetNewKeyVALUE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(658, 501)
        Me.Controls.Add(Me.lblKIND)
        Me.Controls.Add(Me.lblOLD)
        Me.Controls.Add(Me.lblNEW)
        Me.Controls.Add(Me.tbxNEW)
        Me.Controls.Add(Me.tbxOldValue)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.cmbCancel)
        Me.Controls.Add(Me.cmbOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetNewKeyVALUE"
        Me.Text = "Enter new VALUE in TP Registry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbOK As System.Windows.Forms.Button
    Friend WithEvents cmbCancel As System.Windows.Forms.Button
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Friend WithEvents tbxOldValue As System.Windows.Forms.TextBox
    Friend WithEvents tbxNEW As System.Windows.Forms.TextBox
    Friend WithEvents lblNEW As System.Windows.Forms.Label
    Friend WithEvents lblOLD As System.Windows.Forms.Label
    Friend WithEvents lblKIND As System.Windows.Forms.Label
End Class
