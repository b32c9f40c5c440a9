Public Class ChangeLogRichTextBox

    ' Fill the change log text box from the ChangeLog resource.
    Private Sub ChangeLogRichTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        richtextboxChangeLog.Text = My.Resources.ChangeLog

    End Sub

    Private Sub buttonChangeLogClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChangeLogClose.Click

        Me.Close()

    End Sub

End Class
