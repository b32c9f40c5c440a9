<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DIRTreg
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
        Me.labelRegName = New System.Windows.Forms.Label()
        Me.textboxRegName = New System.Windows.Forms.TextBox()
        Me.labelSerial = New System.Windows.Forms.Label()
        Me.textboxSerial = New System.Windows.Forms.TextBox()
        Me.labelRegCode = New System.Windows.Forms.Label()
        Me.textboxRegCode = New System.Windows.Forms.TextBox()
        Me.buttonRegister = New System.Windows.Forms.Button()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'labelRegName
        '
        Me.labelRegName.AutoSize = True
        Me.labelRegName.Location = New System.Drawing.Point(12, 15)
        Me.labelRegName.Name = "labelRegName"
        Me.labelRegName.Text = "Licensee's name"
        '
        'textboxRegName
        '
        Me.textboxRegName.Location = New System.Drawing.Point(130, 12)
        Me.textboxRegName.Name = "textboxRegName"
        Me.textboxRegName.Size = New System.Drawing.Size(220, 20)
        Me.textboxRegName.TabIndex = 0
        '
        'labelSerial
        '
        Me.labelSerial.AutoSize = True
        Me.labelSerial.Location = New System.Drawing.Point(12, 45)
        Me.labelSerial.Name = "labelSerial"
        Me.labelSerial.Text = "Serial"
        '
        'textboxSerial
        '
        Me.textboxSerial.Location = New System.Drawing.Point(130, 42)
        Me.textboxSerial.Name = "textboxSerial"
        Me.textboxSerial.Size = New System.Drawing.Size(220, 20)
        Me.textboxSerial.TabIndex = 1
        '
        'labelRegCode
        '
        Me.labelRegCode.AutoSize = True
        Me.labelRegCode.Location = New System.Drawing.Point(12, 75)
        Me.labelRegCode.Name = "labelRegCode"
        Me.labelRegCode.Text = "Registration code"
        '
        'textboxRegCode
        '
        Me.textboxRegCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.textboxRegCode.Location = New System.Drawing.Point(130, 72)
        Me.textboxRegCode.Name = "textboxRegCode"
        Me.textboxRegCode.Size = New System.Drawing.Size(220, 20)
        Me.textboxRegCode.TabIndex = 2
        '
        'buttonRegister
        '
        Me.buttonRegister.Location = New System.Drawing.Point(194, 110)
        Me.buttonRegister.Name = "buttonRegister"
        Me.buttonRegister.Size = New System.Drawing.Size(75, 23)
        Me.buttonRegister.TabIndex = 3
        Me.buttonRegister.Text = "Register"
        Me.buttonRegister.UseVisualStyleBackColor = True
        '
        'buttonCancel
        '
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Location = New System.Drawing.Point(275, 110)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(75, 23)
        Me.buttonCancel.TabIndex = 4
        Me.buttonCancel.Text = "Cancel"
        Me.buttonCancel.UseVisualStyleBackColor = True
        '
        'DIRTreg
        '
        Me.AcceptButton = Me.buttonRegister
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.CancelButton = Me.buttonCancel
        Me.ClientSize = New System.Drawing.Size(364, 146)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.buttonRegister)
        Me.Controls.Add(Me.textboxRegCode)
        Me.Controls.Add(Me.labelRegCode)
        Me.Controls.Add(Me.textboxSerial)
        Me.Controls.Add(Me.labelSerial)
        Me.Controls.Add(Me.textboxRegName)
        Me.Controls.Add(Me.labelRegName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DIRTreg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Register DIRT"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labelRegName As System.Windows.Forms.Label
    Friend WithEvents textboxRegName As System.Windows.Forms.TextBox
    Friend WithEvents labelSerial As System.Windows.Forms.Label
    Friend WithEvents textboxSerial As System.Windows.Forms.TextBox
    Friend WithEvents labelRegCode As System.Windows.Forms.Label
    Friend WithEvents textboxRegCode As System.Windows.Forms.TextBox
    Friend WithEvents buttonRegister As System.Windows.Forms.Button
    Friend WithEvents buttonCancel As System.Windows.Forms.Button

End Class
