''' <summary>
''' Tests what the main form restores when it starts and how the registration dialog stores its
''' values. The constructor and Dispose both call CleanUp, so each test begins with no registry key,
''' no data file and reloaded settings. The first test seeds the settings and the CSV file before
''' loading. The registration tests click DIRTreg's button, then read the registry directly or load
''' a new main form to see how the stored values are judged.
''' </summary>
Public Class StartAndRegisterTests
    Implements IDisposable

    Public Sub New()
        CleanUp()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CleanUp()
    End Sub

    <Fact>
    Public Sub Start_LoadsSavedSettingsAndAveragesFile_AndSaysUnregistered()
        ' Two rows in the CSV layout; the second is a perception-only row whose reaction average
        ' is zero and whose total equals its perception time.
        File.WriteAllLines(DataFile, {"AB1,Visual Reaction,12/01/2026,09:15:00,1.200,0.300,1.500",
                                      "CD2,Visual Perception,12/02/2026,14:30:00,0.900,0.000,0.900"})
        Global.DIRT.My.MySettings.Default.savedSpeed = "80"
        Global.DIRT.My.MySettings.Default.savedMetric = True
        Global.DIRT.My.MySettings.Default.savedTAG = "XY9"
        ' With mode 3 saved, loading checks the audio timer menu item and shows N/A for the total
        ' time; savedMetric switches the label to km/h.
        Global.DIRT.My.MySettings.Default.savedCurrentMode = 3

        Dim form = LoadedDIRT()

        Assert.Equal("80", form.textboxSpeed.Text)
        Assert.Equal("km/h is", form.labelPerHourIs.Text)
        Assert.Equal("XY9", form.textboxTAG.Text)
        Assert.Equal(3, int32CurrentMode)
        Assert.True(form.AudioTimerToolStripMenuItem.Checked)
        Assert.Equal("N/A", form.textboxTotalTime.Text)
        ' The grid holds the two file rows plus its empty new-row line.
        Assert.Equal(3, form.DGV.RowCount)
        Assert.Equal("CD2", form.DGV.Rows(1).Cells(0).Value)
        Assert.Equal("0.900", form.DGV.Rows(1).Cells(6).Value)
        ' With no registry key the status reads plain "Unregistered". This differs from the
        ' corrupt-key message given when values are stored but fail the check.
        Assert.Equal("Unregistered", form.statusRegistration.Text)
        Assert.False(booleanLicensed)
    End Sub

    <Fact>
    Public Sub Register_StoresWhatItIsGiven_AndAWrongCodeIsCorruptAtTheNextStart()
        Dim reg As New DIRTreg
        reg.textboxRegName.Text = "Jo Driver"
        reg.textboxSerial.Text = "42"
        ' Sixteen characters pass the dialog's length check; the value is judged only when DIRT
        ' next loads.
        reg.textboxRegCode.Text = "0123456789ABCDEF"

        Using answerer As New ModalAnswerer(DialogResult.OK)
            Raise(reg.buttonRegister, "OnClick", EventArgs.Empty)
            ' Single also asserts that exactly one message, the thank-you, appeared.
            Assert.Contains("DIRT checks the registration when it next starts", answerer.Texts.Single())
        End Using

        Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryKey)
            Assert.Equal("Jo Driver", key.GetValue("keyRegName"))
            Assert.Equal("42", key.GetValue("keySerial"))
            Assert.Equal("0123456789ABCDEF", key.GetValue("keyRegCode"))
        End Using
        Dim form = LoadedDIRT()
        ' The new form judges the stored code at load, reports it corrupt and stays unlicensed.
        Assert.Equal("Unregistered, or registration key corrupt.", form.statusRegistration.Text)
        Assert.False(booleanLicensed)
    End Sub

    <Fact>
    Public Sub Register_RefusesAnEmptyNameOrACodeOfAnotherLength_AndStoresNothing()
        Dim reg As New DIRTreg
        reg.textboxSerial.Text = "42"
        reg.textboxRegCode.Text = "0123456789ABCDEF"

        ' No answers are queued, so each refusal message is closed with Cancel; the handler exits
        ' either way.
        Using answerer As New ModalAnswerer()
            Raise(reg.buttonRegister, "OnClick", EventArgs.Empty)
            reg.textboxRegName.Text = "Jo Driver"
            reg.textboxRegCode.Text = "0123456789"
            Raise(reg.buttonRegister, "OnClick", EventArgs.Empty)
            Assert.Equal({"Please enter the licensee's name.", "The registration code must be 16 characters long."}, answerer.Texts)
        End Using

        ' Neither attempt reached SetValue, so the key was never created.
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RegistryKey))
    End Sub

End Class
