<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangeLogRichTextBox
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
        Me.richtextboxChangeLog = New System.Windows.Forms.RichTextBox()
        Me.buttonChangeLogClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'richtextboxChangeLog
        '
        Me.richtextboxChangeLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.richtextboxChangeLog.BackColor = System.Drawing.Color.White
        Me.richtextboxChangeLog.Location = New System.Drawing.Point(8, 8)
        Me.richtextboxChangeLog.Name = "richtextboxChangeLog"
        Me.richtextboxChangeLog.ReadOnly = True
        Me.richtextboxChangeLog.Size = New System.Drawing.Size(624, 419)
        Me.richtextboxChangeLog.TabIndex = 1
        Me.richtextboxChangeLog.Text = ""
        '
        'buttonChangeLogClose
        '
        Me.buttonChangeLogClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonChangeLogClose.Location = New System.Drawing.Point(557, 439)
        Me.buttonChangeLogClose.Name = "buttonChangeLogClose"
        Me.buttonChangeLogClose.Size = New System.Drawing.Size(75, 23)
        Me.buttonChangeLogClose.TabIndex = 2
        Me.buttonChangeLogClose.Text = "Close"
        Me.buttonChangeLogClose.UseVisualStyleBackColor = True
        '
        'ChangeLogRichTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ClientSize = New System.Drawing.Size(641, 472)
        Me.Controls.Add(Me.buttonChangeLogClose)
        Me.Controls.Add(Me.richtextboxChangeLog)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChangeLogRichTextBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DIRT Change Log"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents richtextboxChangeLog As System.Windows.Forms.RichTextBox
    Friend WithEvents buttonChangeLogClose As System.Windows.Forms.Button

End Class
