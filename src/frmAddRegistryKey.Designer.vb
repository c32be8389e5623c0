<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddRegistryKey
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
        Me.cmbExit = New System.Windows.Forms.Button()
        Me.cmbAddKey = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxKeyName = New System.Windows.Forms.TextBox()
        Me.tbxKeyValue = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbREG_BINARY = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbREG_DWORD = New System.Windows.Forms.RadioButton()
        Me.rbREG_EXPAND_SZ = New System.Windows.Forms.RadioButton()
        Me.rbREG_MULTI_SZ = New System.Windows.Forms.RadioButton()
        Me.rbREG_QWORD = New System.Windows.Forms.RadioButton()
        Me.rbREG_SZ = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbExit
        '
        Me.cmbExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(652, 12)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(105, 61)
        Me.cmbExit.TabIndex = 11
        Me.cmbExit.Text = "Exit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'cmbAddKey
        '
        Me.cmbAddKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbAddKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAddKey.Location = New System.Drawing.Point(519, 12)
        Me.cmbAddKey.Name = "cmbAddKey"
        Me.cmbAddKey.Size = New System.Drawing.Size(105, 61)
        Me.cmbAddKey.TabIndex = 9
        Me.cmbAddKey.Text = "Add Key"
        Me.cmbAddKey.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 255)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "New KEY name"
        '
        'tbxKeyName
        '
        Me.tbxKeyName.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxKeyName.Location = New System.Drawing.Point(156, 253)
        Me.tbxKeyName.Name = "tbxKeyName"
        Me.tbxKeyName.Size = New System.Drawing.Size(374, 26)
        Me.tbxKeyName.TabIndex = 0
        '
        'tbxKeyValue
        '
        Me.tbxKeyValue.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxKeyValue.Location = New System.Drawing.Point(156, 315)
        Me.tbxKeyValue.Name = "tbxKeyValue"
        Me.tbxKeyValue.Size = New System.Drawing.Size(374, 26)
        Me.tbxKeyValue.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "New KEY value"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Label3"
        '
        'lblmsg
        '
        Me.lblmsg.AutoSize = True
        Me.lblmsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblmsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsg.Location = New System.Drawing.Point(12, 353)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(57, 20)
        Me.lblmsg.TabIndex = 7
        Me.lblmsg.Text = "Label4"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rbREG_SZ)
        Me.Panel1.Controls.Add(Me.rbREG_QWORD)
        Me.Panel1.Controls.Add(Me.rbREG_MULTI_SZ)
        Me.Panel1.Controls.Add(Me.rbREG_EXPAND_SZ)
        Me.Panel1.Controls.Add(Me.rbREG_DWORD)
        Me.Panel1.Controls.Add(Me.rbREG_BINARY)
        Me.Panel1.Location = New System.Drawing.Point(572, 145)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(162, 194)
        Me.Panel1.TabIndex = 12
        '
        'rbREG_BINARY
        '
        Me.rbREG_BINARY.AutoSize = True
        Me.rbREG_BINARY.Location = New System.Drawing.Point(11, 6)
        Me.rbREG_BINARY.Name = "rbREG_BINARY"
        Me.rbREG_BINARY.Size = New System.Drawing.Size(94, 17)
        Me.rbREG_BINARY.TabIndex = 0
        Me.rbREG_BINARY.Text = "REG_BINARY"
        Me.ToolTip1.SetToolTip(Me.rbREG_BINARY, "Binary data in any form")
        Me.rbREG_BINARY.UseVisualStyleBackColor = True
        '
        'rbREG_DWORD
        '
        Me.rbREG_DWORD.AutoSize = True
        Me.rbREG_DWORD.Checked = True
        Me.rbREG_DWORD.Location = New System.Drawing.Point(11, 39)
        Me.rbREG_DWORD.Name = "rbREG_DWORD"
        Me.rbREG_DWORD.Size = New System.Drawing.Size(97, 17)
        Me.rbREG_DWORD.TabIndex = 1
        Me.rbREG_DWORD.TabStop = True
        Me.rbREG_DWORD.Text = "REG_DWORD"
        Me.ToolTip1.SetToolTip(Me.rbREG_DWORD, "A 32-bit binary number")
        Me.rbREG_DWORD.UseVisualStyleBackColor = True
        '
        'rbREG_EXPAND_SZ
        '
        Me.rbREG_EXPAND_SZ.AutoSize = True
        Me.rbREG_EXPAND_SZ.Location = New System.Drawing.Point(11, 72)
        Me.rbREG_EXPAND_SZ.Name = "rbREG_EXPAND_SZ"
        Me.rbREG_EXPAND_SZ.Size = New System.Drawing.Size(118, 17)
        Me.rbREG_EXPAND_SZ.TabIndex = 2
        Me.rbREG_EXPAND_SZ.Text = "REG_EXPAND_SZ"
        Me.ToolTip1.SetToolTip(Me.rbREG_EXPAND_SZ, "A null-terminated string that contains unexpanded references to environment " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "variables, such as %PATH%, that are expanded when the value is retrieved")
        Me.rbREG_EXPAND_SZ.UseVisualStyleBackColor = True
        '
        'rbREG_MULTI_SZ
        '
        Me.rbREG_MULTI_SZ.AutoSize = True
        Me.rbREG_MULTI_SZ.Location = New System.Drawing.Point(11, 105)
        Me.rbREG_MULTI_SZ.Name = "rbREG_MULTI_SZ"
        Me.rbREG_MULTI_SZ.Size = New System.Drawing.Size(107, 17)
        Me.rbREG_MULTI_SZ.TabIndex = 3
        Me.rbREG_MULTI_SZ.Text = "REG_MULTI_SZ"
        Me.ToolTip1.SetToolTip(Me.rbREG_MULTI_SZ, "An array of null-terminated strings, terminated by two null characters.")
        Me.rbREG_MULTI_SZ.UseVisualStyleBackColor = True
        '
        'rbREG_QWORD
        '
        Me.rbREG_QWORD.AutoSize = True
        Me.rbREG_QWORD.Location = New System.Drawing.Point(11, 138)
        Me.rbREG_QWORD.Name = "rbREG_QWORD"
        Me.rbREG_QWORD.Size = New System.Drawing.Size(97, 17)
        Me.rbREG_QWORD.TabIndex = 4
        Me.rbREG_QWORD.Text = "REG_QWORD"
        Me.ToolTip1.SetToolTip(Me.rbREG_QWORD, "A 64-bit binary number")
        Me.rbREG_QWORD.UseVisualStyleBackColor = True
        '
        'rbREG_SZ
        '
        Me.rbREG_SZ.AutoSize = True
        Me.rbREG_SZ.Location = New System.Drawing.Point(11, 170)
        Me.rbREG_SZ.Name = "rbREG_SZ"
        Me.rbREG_SZ.Size = New System.Drawing.Size(68, 17)
        Me.rbREG_SZ.TabIndex = 5
        Me.rbREG_SZ.Text = "REG_SZ"
        Me.ToolTip1.SetToolTip(Me.rbREG_SZ, "A null-terminated string")
        Me.rbREG_SZ.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(580, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Key Value Kind"
        '
        'frmAddRegistryKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblmsg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbxKeyValue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbxKeyName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAddKey)
        Me.Controls.Add(Me.cmbExit)
        Me.Name = "frmAddRegistryKey"
        Me.Text = "Add New TP Registry Key & Value"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmbAddKey As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbxKeyName As System.Windows.Forms.TextBox
    Friend WithEvents tbxKeyValue As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblmsg As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbREG_SZ As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbREG_QWORD As System.Windows.Forms.RadioButton
    Friend WithEvents rbREG_MULTI_SZ As System.Windows.Forms.RadioButton
    Friend WithEvents rbREG_EXPAND_SZ As System.Windows.Forms.RadioButton
    Friend WithEvents rbREG_DWORD As System.Windows.Forms.RadioButton
    Friend WithEvents rbREG_BINARY As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
