Public Class HelpRichTextBox

    ' Close help
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ' Close Help
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub


    ''' <summary>
    ''' An invalid RTF string in the resource lands in the general handler, which reports the full
    ''' exception and closes the form. A missing file only shows a message and leaves the form open
    ''' and empty.
    ''' </summary>
    Private Sub HelpRichTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fill the Help and Documentation text box with the text in the Help record.
        Try

            ' Load the help information from the DIRThelp resource
            richtextboxHelp.Rtf = My.Resources.DIRThelp

        Catch ex As IO.FileNotFoundException

            ' If the help file doesn't exist, tell the user.
            MessageBox.Show("DIRT Help File not found.", "No Help File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Catch ex As Exception

            ' Catch all other problems
            MessageBox.Show("Help File Error:  " & ex.ToString, "No Help", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()

        End Try

    End Sub

    Private Sub buttonHelpClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonHelpClose.Click
        ' Close Form

        Me.Close()

    End Sub


End Class
