<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DIRTquickStart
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
        Me.buttonCloseQSH = New System.Windows.Forms.Button
        Me.richtextboxDisplayQSH = New System.Windows.Forms.RichTextBox
        Me.buttonPrintQSH = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SuspendLayout()
        '
        'buttonCloseQSH
        '
        Me.buttonCloseQSH.Enabled = False
        Me.buttonCloseQSH.Location = New System.Drawing.Point(670, 353)
        Me.buttonCloseQSH.Name = "buttonCloseQSH"
        Me.buttonCloseQSH.Size = New System.Drawing.Size(177, 23)
        Me.buttonCloseQSH.TabIndex = 0
        Me.buttonCloseQSH.Text = "Close this Quick Start Form"
        Me.buttonCloseQSH.UseVisualStyleBackColor = True
        '
        'richtextboxDisplayQSH
        '
        Me.richtextboxDisplayQSH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.richtextboxDisplayQSH.BackColor = System.Drawing.Color.White
        Me.richtextboxDisplayQSH.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richtextboxDisplayQSH.Location = New System.Drawing.Point(0, -1)
        Me.richtextboxDisplayQSH.Name = "richtextboxDisplayQSH"
        Me.richtextboxDisplayQSH.ReadOnly = True
        Me.richtextboxDisplayQSH.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.richtextboxDisplayQSH.Size = New System.Drawing.Size(869, 333)
        Me.richtextboxDisplayQSH.TabIndex = 1
        Me.richtextboxDisplayQSH.Text = ""
        '
        'buttonPrintQSH
        '
        Me.buttonPrintQSH.Enabled = False
        Me.buttonPrintQSH.Location = New System.Drawing.Point(471, 353)
        Me.buttonPrintQSH.Name = "buttonPrintQSH"
        Me.buttonPrintQSH.Size = New System.Drawing.Size(177, 23)
        Me.buttonPrintQSH.TabIndex = 2
        Me.buttonPrintQSH.Text = "Print Quick Start Help"
        Me.buttonPrintQSH.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'DIRTquickStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ClientSize = New System.Drawing.Size(869, 401)
        Me.ControlBox = False
        Me.Controls.Add(Me.buttonPrintQSH)
        Me.Controls.Add(Me.richtextboxDisplayQSH)
        Me.Controls.Add(Me.buttonCloseQSH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "DIRTquickStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buttonCloseQSH As System.Windows.Forms.Button
    Friend WithEvents richtextboxDisplayQSH As System.Windows.Forms.RichTextBox
    Friend WithEvents buttonPrintQSH As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents prntDoc As New System.Drawing.Printing.PrintDocument
End Class
