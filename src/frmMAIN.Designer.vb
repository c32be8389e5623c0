<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAIN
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
        Me.components = New System.ComponentModel.Container()
        Me.cmbEND = New System.Windows.Forms.Button()
        Me.cmbBldKeyList = New System.Windows.Forms.Button()
        Me.cmbOneTimeComvert = New System.Windows.Forms.Button()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.cmbUpdateRegVars = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'cmbEND
        '
        Me.cmbEND.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbEND.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEND.Location = New System.Drawing.Point(29, 247)
        Me.cmbEND.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbEND.Name = "cmbEND"
        Me.cmbEND.Size = New System.Drawing.Size(117, 80)
        Me.cmbEND.TabIndex = 0
        Me.cmbEND.Text = "END"
        Me.cmbEND.UseVisualStyleBackColor = False
        '
        'cmbBldKeyList
        '
        Me.cmbBldKeyList.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbBldKeyList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBldKeyList.Location = New System.Drawing.Point(29, 14)
        Me.cmbBldKeyList.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbBldKeyList.Name = "cmbBldKeyList"
        Me.cmbBldKeyList.Size = New System.Drawing.Size(117, 80)
        Me.cmbBldKeyList.TabIndex = 1
        Me.cmbBldKeyList.Text = "Show RegKey List"
        Me.ToolTip1.SetToolTip(Me.cmbBldKeyList, "Read TP RegVars" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Add ")
        Me.cmbBldKeyList.UseVisualStyleBackColor = False
        '
        'cmbOneTimeComvert
        '
        Me.cmbOneTimeComvert.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbOneTimeComvert.Enabled = False
        Me.cmbOneTimeComvert.Location = New System.Drawing.Point(229, 196)
        Me.cmbOneTimeComvert.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbOneTimeComvert.Name = "cmbOneTimeComvert"
        Me.cmbOneTimeComvert.Size = New System.Drawing.Size(104, 66)
        Me.cmbOneTimeComvert.TabIndex = 5
        Me.cmbOneTimeComvert.Text = "one time convert"
        Me.cmbOneTimeComvert.UseVisualStyleBackColor = False
        Me.cmbOneTimeComvert.Visible = False
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.White
        Me.lblMSG.ForeColor = System.Drawing.Color.Navy
        Me.lblMSG.Location = New System.Drawing.Point(194, 54)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(57, 20)
        Me.lblMSG.TabIndex = 7
        Me.lblMSG.Text = "Label1"
        '
        'cmbUpdateRegVars
        '
        Me.cmbUpdateRegVars.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbUpdateRegVars.Enabled = False
        Me.cmbUpdateRegVars.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUpdateRegVars.Location = New System.Drawing.Point(29, 125)
        Me.cmbUpdateRegVars.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbUpdateRegVars.Name = "cmbUpdateRegVars"
        Me.cmbUpdateRegVars.Size = New System.Drawing.Size(117, 80)
        Me.cmbUpdateRegVars.TabIndex = 8
        Me.cmbUpdateRegVars.Text = "Update TP RegVars"
        Me.cmbUpdateRegVars.UseVisualStyleBackColor = False
        '
        'frmMAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 354)
        Me.Controls.Add(Me.cmbUpdateRegVars)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.cmbOneTimeComvert)
        Me.Controls.Add(Me.cmbBldKeyList)
        Me.Controls.Add(Me.cmbEND)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmMAIN"
        Me.Text = "MAIN"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbEND As System.Windows.Forms.Button
    Friend WithEvents cmbBldKeyList As System.Windows.Forms.Button
    Friend WithEvents cmbOneTimeComvert As System.Windows.Forms.Button
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Friend WithEvents cmbUpdateRegVars As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
