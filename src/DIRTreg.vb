''' <summary>
''' Collects a licensee name, a serial and a registration code, and checks only that the name is not
''' blank and that the code has the required length. It then writes all three trimmed values under
''' the current user's registry key. The code itself is judged later, by DIRT's load handler at the
''' next start. Setting DialogResult closes the dialog when it is shown modally.
''' </summary>
Public Class DIRTreg

    ' Stores the registration under the key that DIRT_Load checks when DIRT next starts.
    Private Sub buttonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRegister.Click

        ' The text is trimmed before the comparison, so a name of spaces only counts as empty.
        If textboxRegName.Text.Trim = "" Then
            MessageBox.Show("Please enter the licensee's name.", "Register DIRT", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The length is taken after trimming, so padding spaces neither help nor hurt. With a key
        ' length of 16, a 10-character code is refused.
        If textboxRegCode.Text.Trim.Length <> int32RegistrationKeyLength Then
            MessageBox.Show("The registration code must be " & int32RegistrationKeyLength.ToString & " characters long.", _
                            "Register DIRT", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' A registry failure exits before DialogResult is set, so the dialog stays open; values
        ' written before the failure remain.
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\DIRT", "keyRegName", textboxRegName.Text.Trim)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\DIRT", "keySerial", textboxSerial.Text.Trim)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ALRORIO Software\DIRT", "keyRegCode", textboxRegCode.Text.Trim)
        Catch ex As Exception
            MessageBox.Show("Error accessing registry" & Environment.NewLine & ex.Message)
            Exit Sub
        End Try

        MessageBox.Show("Thank you.  DIRT checks the registration when it next starts.", "Register DIRT", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

End Class
