Option Explicit On
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization
Imports System.Runtime.InteropServices

Public Class DIRT
    Public DIRTstopWatch As New Stopwatch
    Public elapsed As Long = 0

    ''' <summary>
    ''' GetAsyncKeyState returns a Short. The code treats any nonzero value as "key is down": the
    ''' high bit is set while the key is held, and the low bit is set if it was pressed since the
    ''' last call.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetAsyncKeyState")> _
    Public Shared Function GetAsyncKeyState(ByVal vKey As Keys) As Short
    End Function

    ''' <summary>
    ''' GetInputState returns nonzero when keyboard or mouse messages are waiting. The polling loops
    ''' use it to call Application.DoEvents only when there is input to pump, which keeps each
    ''' timing pass short.
    ''' </summary>
    Private Declare Function GetInputState Lib "user32" Alias "GetInputState" () As Integer

    ''' <summary>
    ''' Load sets fonts, restores the saved settings and mode, fills the grid from the CSV file, and
    ''' then sets booleanLicensed by comparing the stored registration code with one derived from
    ''' the licensee and serial.
    ''' </summary>
    Public Sub DIRT_Load(sender As System.Object, _
    e As System.EventArgs) Handles MyBase.Load

        Dim dotMatrixFont As Font
        ' One font object, built from the embedded resource at 24 points bold, is assigned to all
        ' eight time, distance and speed boxes below.
        dotMatrixFont = FontFromByteArray(My.Resources.dotmatrix, 24, FontStyle.Bold)

        textboxPerceptionTime.Font = dotMatrixFont
        textboxReactionTime.Font = dotMatrixFont
        textboxTotalTime.Font = dotMatrixFont
        textboxDistanceTraveled.Font = dotMatrixFont

        textboxPerceptionTime3.Font = dotMatrixFont
        textboxReactionTime3.Font = dotMatrixFont
        textboxTotalTime3.Font = dotMatrixFont

        textboxSpeed.Font = dotMatrixFont

        ' Takes the first three letters of the full month name in the current culture and
        ' uppercases them. For example, an English "March" becomes "MAR".
        stringCurrentMonth3chars = DateTime.Now.ToString("MMMM").Substring(0, 3).ToUpper
        stringCurrentYear = DateTime.Today.Year.ToString
        Dim currentBytes As Integer
        Dim position1 As Integer
        Dim position2 As Integer
        Dim sum As Integer
        Dim licensee As String = ""
        Dim validationLabel As String = ""
        Dim expectedValidationCode As String = ""
        Dim serial As String = ""
        Dim registrationCode As String = ""
        Dim DIRTversion As String = ""
        Dim dataFileName As String = ""
        Dim rgCode As String = ""
        Dim xregCode As String = ""
        Dim xr1 As String = ""
        Dim xr2 As String = ""
        currentBytes = 0
        position1 = 0
        position2 = 0
        sum = 0
        registrationCode = ""
        ' The speed is restored as text. Later CDec(textboxSpeed.Text) conversions throw if this
        ' text is not numeric.
        textboxSpeed.Text = My.Settings.savedSpeed

        booleanMetric = My.Settings.savedMetric

        ' The same booleanMetric flag later selects the conversion factor in subDisplayDistances,
        ' so these labels and the computed distances stay in agreement.
        If booleanMetric Then
            labelPerHourIs.Text = "km/h is"
            labelMeasurementSystem.Text = "meters."
            MenuItemMetric.Checked = True
        Else
            labelPerHourIs.Text = "MPH is"
            labelMeasurementSystem.Text = "feet."

        End If

        booleanSounds = My.Settings.savedSounds

        If booleanSounds Then
            toolstripMenuSounds.Checked = True
        Else
            toolstripMenuSounds.Checked = False
        End If

        textboxTAG.Text = My.Settings.savedTAG

        booleanGridHighlighting = My.Settings.savedGridHighlighting

        If booleanGridHighlighting Then
            ToolStripMenuHighlighting.Checked = True
        End If

        int32CurrentMode = My.Settings.savedCurrentMode

        ' Restores the menu check marks for the saved mode. The two perception-only modes show
        ' "N/A" in the reaction and total columns because those times are never measured there. A
        ' saved value that matches none of the three cases leaves the controls as designed.
        Select Case int32CurrentMode
            Case int32constModeReactionTime
                PerceptionTimerOnlyToolStripMenuItem.Checked = False
                AudioTimerToolStripMenuItem.Checked = False
                textboxReactionTime.Text = "0.0"
                textboxReactionTime3.Text = "0.0"
                textboxTotalTime.Text = "0.0"
                textboxTotalTime3.Text = "0.0"
            Case int32constModePerceptionTimeOnly
                PerceptionTimerOnlyToolStripMenuItem.Checked = True
                AudioTimerToolStripMenuItem.Checked = False
                textboxReactionTime.Text = "N/A"
                textboxReactionTime3.Text = "N/A"
                textboxTotalTime.Text = "N/A"
                textboxTotalTime3.Text = "N/A"
            Case int32constModeAudio
                PerceptionTimerOnlyToolStripMenuItem.Checked = False
                AudioTimerToolStripMenuItem.Checked = True
                textboxReactionTime.Text = "N/A"
                textboxReactionTime3.Text = "N/A"
                textboxTotalTime.Text = "N/A"
                textboxTotalTime3.Text = "N/A"
        End Select

        ' The data file always lives under the per-user local application data folder. subLoadData
        ' creates it empty if absent and then adds one grid row per line.
        dataFileName = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" & "DIRTdata.CSV"
        subLoadData(dataFileName)
        Try
            ' Registry.GetValue returns Nothing when the key itself is missing. The IsNullOrEmpty
            ' test below treats that the same as an empty code, so no license check runs.
            stringLicensee = CStr(My.Computer.Registry.GetValue(
        "HKEY_CURRENT_USER\Software\ALRORIO Software\DIRT",
        "keyRegName", ""))

            serial = CStr(My.Computer.Registry.GetValue(
            "HKEY_CURRENT_USER\Software\ALRORIO Software\DIRT",
            "keySerial", ""))

            registrationCode = CStr(My.Computer.Registry.GetValue(
            "HKEY_CURRENT_USER\Software\ALRORIO Software\DIRT",
            "keyRegCode", ""))

        Catch ex As Exception

            ' A registry failure only shows a message. registrationCode stays empty and the
            ' validation block is skipped.
            MessageBox.Show("Error accessing registry" & Environment.NewLine & _
                ex.Message)

        End Try


        buttonStart.Focus()
        ' Only a stored code of exactly 16 characters is checked. In every other case
        ' booleanLicensed is not assigned here.
        If Not String.IsNullOrEmpty(registrationCode) Then

            If registrationCode.Length = 16 Then
                ' The expected code is derived from a fixed prefix joined with the licensee name
                ' and serial. It is hashed by funcGetMd5Hash and uppercased.
                xregCode = "DIRT" & stringLicensee & serial
                expectedValidationCode = funcGetMd5Hash(xregCode).ToUpper

                ' Walks the hash from its last character to its first, so validationLabel ends up
                ' as the hash text reversed.
                For currentBytes = expectedValidationCode.Length - 1 _
                    To 0 Step -1

                    validationLabel &= expectedValidationCode.Substring(currentBytes, 1)

                Next

                ' Swaps the two 16-character halves of the reversed hash. This requires at least
                ' 32 characters, or Substring throws.
                rgCode = validationLabel.Substring(16, 16) & validationLabel.Substring(0, 16)
                ' Takes the 32 characters two at a time and adds their hex digit values. The sum
                ' ranges from 0 to 30, which always fits the 32-character alphabet. For example,
                ' "A" and "7" give 10 + 7 = 17, so character 17 is appended. Sixteen pairs yield a
                ' 16-character code.
                For currentBytes = 0 To rgCode.Length - 1 Step 2
                    position1 = "0123456789ABCDEF".IndexOf(rgCode.Substring(currentBytes, 1))
                    position2 = "0123456789ABCDEF".IndexOf(rgCode.Substring(currentBytes + 1, 1))
                    sum = position1 + position2
                    xr2 &= "0123456789ABCDEF$HJKLMNPRT?VWXYZ".Substring(sum, 1)


                Next
                xregCode = xr2
                ' The comparison is case-sensitive and exact. Any difference marks the copy
                ' unlicensed with a red status bar.
                If registrationCode = xregCode Then 'Licensed
                    booleanLicensed = True
                    StatusStrip1.BackColor = SystemColors.GradientActiveCaption
                    statusRegistration.Text = "Registered to " & stringLicensee

                    ' Environment.MachineName can throw when the name cannot be read, so a
                    ' placeholder text is used in the print header instead.
                    stringMachineName = "computer named:  "
                    Try
                        stringMachineName &= Environment.MachineName
                    Catch ex As Exception
                        stringMachineName &= "!NAME OMITTED!"
                    End Try
                    ' stringPrintHeader is only built for licensed users. In the unlicensed case,
                    ' buttonPrint_Click prepends whatever value it already holds.
                    stringPrintHeader = "*********** D I R T ™  on " & _
                    stringMachineName & Environment.NewLine & "*********** by " & _
                    My.Application.Info.CompanyName & " - " & My.Application.Info.Copyright & _
                    Environment.NewLine & "*********** http://www.vendor.example" & _
                    Environment.NewLine

                Else

                    booleanLicensed = False
                    StatusStrip1.BackColor = Color.Red
                    statusRegistration.Text = "Unregistered, or registration key corrupt."

                End If

            Else

            End If

        Else

        End If

    End Sub

    ''' <summary>
    ''' Closing the form is routed through the exit handler. That handler ends the process with End,
    ''' so the normal close sequence does not continue past this call.
    ''' </summary>
    Private Sub DIRT_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        buttonExit_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Unlicensed users are only offered the registration web page. Settings and the grid CSV are
    ''' saved only in the licensed branch. Both branches finish with End, which terminates the
    ''' application immediately.
    ''' </summary>
    Private Sub buttonExit_Click(sender As System.Object, _
    e As System.EventArgs) Handles buttonExit.Click

        Dim registerMessage As String = ""
        Dim registerAnswer As DialogResult
        Dim registerWindowTitle As String = ""

        'Checking to see if it's licensed
        If Not booleanLicensed Then  'The user is unlicensed.

            registerMessage = "Would you like to register DIRT now?" & Environment.NewLine & Environment.NewLine & _
            "Registering will make DIRT fully functional and you will have:" & Environment.NewLine & Environment.NewLine & _
            "  - QuickStart help only on demand" & Environment.NewLine & _
            "  - FREE updates for life" & Environment.NewLine & _
            "  - Save up to " & int32constMaxRecordsRegistered.ToString & " averages instead of " & int32constMaxRecordsUnRegistered.ToString & Environment.NewLine & Environment.NewLine

            registerWindowTitle = "Would you like to Register DIRT now?"

            registerAnswer = MessageBox.Show(registerMessage, _
                                          registerWindowTitle, MessageBoxButtons.YesNo, _
                                          MessageBoxIcon.Question, _
                                          MessageBoxDefaultButton.Button1)
            If registerAnswer = DialogResult.Yes Then

                Try
                    Me.Cursor = Cursors.AppStarting
                    ' Process.Start with a URL opens it in the default browser.
                    System.Diagnostics.Process.Start(stringDIRTwebPageURL)
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    MessageBox.Show("212 " & ex.Message)
                End Try
            End If


        Else  'The user is licensed.

            ' Persists every user option, including the current mode, so DIRT_Load can restore
            ' them on the next start.
            My.Settings.savedSpeed = textboxSpeed.Text
            My.Settings.savedMetric = booleanMetric
            My.Settings.savedSounds = booleanSounds
            My.Settings.savedTAG = textboxTAG.Text
            My.Settings.savedGridHighlighting = booleanGridHighlighting

            My.Settings.savedPerceptionTimerOnly = booleanPerceptionTimerOnly
            My.Settings.savedCurrentMode = int32CurrentMode
            My.Settings.Save()
            ' Reuses the save-grid handler to rewrite the CSV file from the current grid rows.
            MenuItemSaveGrid_Click(sender, e)

        End If
        End

    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
Handles ExitToolStripMenuItem.Click
        buttonExit_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Draws a filled ellipse directly on the picture box using CreateGraphics. Such drawing is not
    ''' retained, so anything that repaints the window erases it. That is why the yellow light is
    ''' redrawn from Paint, Shown and after the QuickStart dialog.
    ''' </summary>
    Public Sub subDIRTpaintLight(BC As Color, X As Integer, Y As Integer, W As Integer, _
                                H As Integer)
        Dim MyGraphics As Graphics
        Dim MyRect As Rectangle
        Dim MySolidBrush As SolidBrush
        MyGraphics = pictureboxLights.CreateGraphics()
        MyRect = New Rectangle(X, Y, W, H)
        MySolidBrush = New SolidBrush(BC)
        MyGraphics.FillEllipse(MySolidBrush, MyRect)
        MySolidBrush.Dispose()
        MyGraphics.Dispose()

    End Sub
    ''' <summary>
    ''' A new Random seeded with the current millisecond (0 to 999) is created on every call.
    ''' Next(2, n) returns a value from 2 to n−1, so n = 9 gives 2 through 8.
    ''' </summary>
    Public Function DIRTrandomNumber(n As Integer) As Integer
        Dim r As New Random(DateTime.Now.Millisecond)
        Return r.Next(2, n)
    End Function

    ''' <summary>
    ''' Hides the Start button for the whole session and plays the optional engine sound to
    ''' completion. It then turns the yellow light off and enters subStart, which loops until a mode
    ''' change.
    ''' </summary>
    Private Sub buttonStart_Click(sender As System.Object, e As System.EventArgs) _
    Handles buttonStart.Click

        labelTitle.Focus()
        buttonStart.Visible = False
        If booleanSounds Then
            My.Computer.Audio.Play(My.Resources.DIRTcarStarting,
                                   AudioPlayMode.WaitToComplete)

        End If

        If booleanYellowLightOn Then
            subDIRTpaintLight(colorYellowOff, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
            booleanYellowLightOn = False
        End If
        subStart()
    End Sub

    ''' <summary>
    ''' Runs an endless trial loop for the current mode. Each trial waits for Shift to be pressed,
    ''' measures, and displays the result. The loop ends only when a menu handler sets
    ''' booleanModeChanged. The Start button is then shown again so a new session can begin in the
    ''' new mode.
    ''' </summary>
    Private Sub subStart()

        ' Above-normal priority reduces the chance that other processes delay the busy-wait loops
        ' and distort the measured milliseconds.
        Process.GetCurrentProcess().PriorityClass = ProcessPriorityClass.AboveNormal

        ' Must be cleared before looping. Otherwise a mode change made before this session would
        ' end it immediately.
        booleanModeChanged = False

        Select Case int32CurrentMode
            Case int32constModeReactionTime 'visual all times
                subClearRunTimes()
                subClearColumn1()
                labelPerceptionTime.Text = "Red Light Perception"
                textboxReactionTime.Text = "0.0"
                textboxReactionTime3.Text = "0.0"
                textboxTotalTime.Text = "0.0"
                textboxTotalTime3.Text = "0.0"
                ' Each pass is one trial: wait for Shift, time the perception, then time the
                ' reaction unless perception timed out.
                While True
                    Do

                        Application.DoEvents()
                    Loop Until GetAsyncKeyState(Keys.ShiftKey) And True Or booleanModeChanged

                    ' Hides the "not recorded" notice left by the previous trial and clears
                    ' booleanCrash before the new measurement.
                    subTimesNotRecordedOff()

                    If booleanModeChanged Then
                        buttonStart.Visible = True
                        buttonStart.Focus()
                        Exit While
                    End If

                    subPerceptionTime()

                    ' A perception timeout sets booleanCrash. Reaction is then not measured and
                    ' counts as 0, so the total equals the 9.999 perception time and the averaging
                    ' range check excludes the trial.
                    If booleanCrash Then
                        decimalReactionTime = 0
                    Else
                        subReactionTime()
                    End If
                    subDisplayAllTimes()
                    ' Turns the yellow light off after each trial, since subPerceptionTime never
                    ' clears it.
                    subDIRTpaintLight(colorYellowOff, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
                End While
            Case int32constModePerceptionTimeOnly 'visual only perception time
                subClearPerceptionTimes()
                labelPerceptionTime.Text = "Red Light Perception"
                textboxReactionTime.Text = "N/A"
                textboxReactionTime3.Text = "N/A"
                textboxTotalTime.Text = "N/A"
                textboxTotalTime3.Text = "N/A"
                While True
                    Do

                        Application.DoEvents()
                    Loop Until GetAsyncKeyState(Keys.ShiftKey) And True Or booleanModeChanged

                    subTimesNotRecordedOff()

                    If booleanModeChanged Then
                        buttonStart.Visible = True
                        buttonStart.Focus()
                        Exit While
                    End If
                    subPerceptionTime()
                    If booleanCrash Then
                        decimalReactionTime = 0
                    Else
                    End If

                    subDisplayPerceptionTimesOnly()
                    subDIRTpaintLight(colorYellowOff, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
                End While
            ' The audio mode has no subTimesNotRecordedOff here. subAudioPerceptionTime calls it
            ' itself before its delay.
            Case int32constModeAudio 'audio perception only
                subClearPerceptionTimes()
                labelPerceptionTime.Text = "Audio Perception"
                textboxReactionTime.Text = "N/A"
                textboxReactionTime3.Text = "N/A"
                textboxTotalTime.Text = "N/A"
                textboxTotalTime3.Text = "N/A"
                While True
                    Do

                        Application.DoEvents()
                    Loop Until GetAsyncKeyState(Keys.ShiftKey) And True Or booleanModeChanged

                    If booleanModeChanged Then
                        buttonStart.Visible = True
                        buttonStart.Focus()
                        Exit While
                    End If
                    subAudioPerceptionTime()
                    If booleanCrash Then
                        decimalReactionTime = 0
                    Else
                    End If
                    subDisplayPerceptionTimesOnly()

                End While
        End Select

    End Sub
    ''' <summary>
    ''' Shows green, waits a random delay, then turns red on. It measures how long the held Shift
    ''' key stays down after red appears. The result goes into decimalPerceptionTime, or 9.999 with
    ''' the crash flag if no release occurs within about ten seconds.
    ''' </summary>
    Public Sub subPerceptionTime()

        subDIRTpaintLight(colorGreenOn, int32greenLightX, int32greenLightY, int32greenLightW, int32greenLightH)
        subDIRTpaintLight(colorRedOff, int32redLightX, int32redLightY, int32redLightW, int32redLightH)
        subTimesNotRecordedOff()
        int32RandomDelay = DIRTrandomNumber(9)


        ' The loop runs int32RandomDelay + 1 times at 500 ms each. Values 2 to 8 give a delay of
        ' 1.5 to 4.5 seconds; for example, 5 gives 6 × 500 = 3.0 s. The UI is frozen during these
        ' sleeps.
        For i As Integer = 0 To int32RandomDelay
            Threading.Thread.Sleep(500)
        Next
        int32RandomDelay = 0

        ' Space must be released before red appears. subReactionTime ends as soon as Space reads
        ' nonzero, so a Space still held would record an instant reaction.
        Do While GetAsyncKeyState(Keys.Space) <> 0
            Application.DoEvents()
        Loop

        subDIRTpaintLight(colorGreenOff, int32greenLightX, int32greenLightY, int32greenLightW, int32greenLightH)
        subDIRTpaintLight(colorRedOn, int32redLightX, int32redLightY, int32redLightW, int32redLightH)
        Dim StartTime As Integer
        ' TickCount drives only the ten-second timeout. The stopwatch provides the measured time.
        StartTime = My.Computer.Clock.TickCount
        ' Start does not zero the stopwatch. The display routines call Reset after each trial so
        ' that this count starts from zero.
        DIRTstopWatch.Start()

        ' Timing ends when Shift is released. A mode change also ends the loop and stores whatever
        ' time has elapsed.
        Do Until GetAsyncKeyState(Keys.ShiftKey) = 0 Or booleanModeChanged
            If GetInputState() <> 0 Then
                Application.DoEvents()
            End If

            ' After more than 9999 ms, the trial is recorded as the fixed 9.999 s and flagged as
            ' not recorded.
            If My.Computer.Clock.TickCount - StartTime > 9999 Then
                DIRTstopWatch.Stop()
                decimalPerceptionTime = 9.999D

                subTimesNotRecordedOn()

                Exit Sub

            End If
        Loop
        DIRTstopWatch.Stop()
        ' Converts milliseconds to seconds; for example, 437 ms gives 0.437.
        decimalPerceptionTime = DIRTstopWatch.ElapsedMilliseconds / 1000
    End Sub
    ''' <summary>
    ''' Shows the result of a perception-only trial and updates the distance. Valid trials are
    ''' folded into a rolling average of the last three. Save and Print are enabled once three valid
    ''' trials have been counted.
    ''' </summary>
    Private Sub subDisplayPerceptionTimesOnly()

        If booleanSounds Then
            If booleanCrash Then
                My.Computer.Audio.Play(My.Resources.DIRTcarCrash,
                                  AudioPlayMode.WaitToComplete)

            End If
        End If

        If GetInputState() <> 0 Then
            Application.DoEvents()
        End If


        subDIRTpaintLight(colorRedOff, int32redLightX, int32redLightY, int32redLightW, int32redLightH)
        ' Invariant culture fixes the decimal point. This keeps the Decimal.Parse of this same
        ' text further down reliable in any locale.
        textboxPerceptionTime.Text = decimalPerceptionTime.ToString("0.000", CultureInfo.InvariantCulture)
        textboxPerceptionTime.Refresh()

        ' Zeroes the stopwatch so the next Start in subPerceptionTime begins from zero.
        DIRTstopWatch.Reset()

        subDisplayDistances(CDec(textboxSpeed.Text), decimalPerceptionTime)

        ' Only times strictly between 0.009 and 9.999 are averaged. Timed-out trials store exactly
        ' 9.999 and are therefore left out.
        If decimalPerceptionTime > 0.009 And decimalPerceptionTime < 9.999 Then
            ' The counter stops at 3, so after three trials the divisor stays 3 while the window
            ' keeps sliding.
            If decimalAVGcounter < 3 And Not booleanCrash Then
                decimalAVGcounter = decimalAVGcounter + 1
            End If

            ' Rows 1 to 3 hold the last three trials, newest in row 1. Each valid trial pushes the
            ' older rows down and drops row 3.
            arrayAVG(3, 1) = arrayAVG(2, 1)
            arrayAVG(3, 2) = arrayAVG(2, 2)
            arrayAVG(3, 3) = arrayAVG(2, 3)

            arrayAVG(2, 1) = arrayAVG(1, 1)
            arrayAVG(2, 2) = arrayAVG(1, 2)
            arrayAVG(2, 3) = arrayAVG(1, 3)

            ' The stored value is parsed back from the displayed text, so it carries the same
            ' three-decimal rounding as the display.
            arrayAVG(1, 1) = Decimal.Parse(textboxPerceptionTime.Text, CultureInfo.InvariantCulture)


            If Not booleanCrash Then
                ' Empty slots are zero, so dividing by the count averages only the filled ones.
                ' For example, 0.500 and 0.700 with counter 2 give (0.5 + 0.7 + 0) / 2 = 0.6.
                arrayAVG(0, 1) = (arrayAVG(1, 1) + arrayAVG(2, 1) + _
                                          arrayAVG(3, 1)) / decimalAVGcounter

                textboxPerceptionTime3.Text = (arrayAVG(0, 1).ToString)
            End If

        End If
        ' booleanAverageReady and the Save and Print buttons depend only on the counter. They stay
        ' enabled until subClearArray or a save resets it.
        If decimalAVGcounter > 2 Then
            labelThreeAveraged.BackColor = Color.LawnGreen
            buttonSaveAveragesToGrid.Enabled = True
            buttonPrint.Enabled = True
            booleanAverageReady = True

        Else
            booleanAverageReady = False

        End If

    End Sub
    ''' <summary>
    ''' Times from the red light's perception (Shift release) until Space is pressed. It uses the
    ''' same ten-second timeout and 9.999 crash value as the perception phase.
    ''' </summary>
    Public Sub subReactionTime()

        If GetInputState() <> 0 Then
            Application.DoEvents()
        End If

        ' Restart zeroes the stopwatch and starts it, so the perception time already stored in
        ' decimalPerceptionTime is not included.
        DIRTstopWatch.Restart()

        Dim StartTime As Integer
        StartTime = My.Computer.Clock.TickCount

        Do While GetAsyncKeyState(Keys.Space) = 0 And Not booleanModeChanged

            If GetInputState() <> 0 Then
                Application.DoEvents()
            End If

            If My.Computer.Clock.TickCount - StartTime > 9999 Then
                DIRTstopWatch.Stop()
                decimalReactionTime = 9.999D
                subTimesNotRecordedOn()
                Exit Sub

            End If
        Loop

        DIRTstopWatch.Stop()
        decimalReactionTime = DIRTstopWatch.ElapsedMilliseconds / 1000

    End Sub
    ''' <summary>
    ''' The audio version of perception timing. After a random delay it plays the pop sound and
    ''' times how long Shift stays held afterwards. It stores the result or the 9.999 timeout the
    ''' same way as subPerceptionTime.
    ''' </summary>
    Public Sub subAudioPerceptionTime()
        subDIRTpaintLight(colorYellowOn, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)

        subTimesNotRecordedOff()
        int32RandomDelay = DIRTrandomNumber(9)


        For i As Integer = 0 To int32RandomDelay
            Threading.Thread.Sleep(500)
        Next
        int32RandomDelay = 0

        Do While GetAsyncKeyState(Keys.Space) <> 0
            Application.DoEvents()
        Loop

        subDIRTpaintLight(colorYellowOn, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)

        ' StartTime is taken before the sound plays, so the ten-second timeout includes the
        ' playback.
        Dim StartTime As Integer = My.Computer.Clock.TickCount
        My.Computer.Audio.Play(My.Resources.PopSound20,
                               AudioPlayMode.WaitToComplete)

        ' The stopwatch starts only after playback finishes, because Play blocks with
        ' WaitToComplete. The measured time therefore excludes the sound's length.
        DIRTstopWatch.Start()

        Do Until GetAsyncKeyState(Keys.ShiftKey) = 0 Or booleanModeChanged

            If GetInputState() <> 0 Then
                Application.DoEvents()
            End If

            If My.Computer.Clock.TickCount - StartTime > 9999 Then
                DIRTstopWatch.Stop()
                decimalPerceptionTime = 9.999D

                subTimesNotRecordedOn()

                Exit Sub

            End If
        Loop
        DIRTstopWatch.Stop()
        decimalPerceptionTime = (DIRTstopWatch.ElapsedMilliseconds / 1000)
        subDIRTpaintLight(colorYellowOff, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)

    End Sub
    ''' <summary>
    ''' Shows perception, reaction and total for a visual reaction trial and updates the distance
    ''' from the total. It keeps three-trial rolling averages for all three columns, in the same way
    ''' as subDisplayPerceptionTimesOnly.
    ''' </summary>
    Public Sub subDisplayAllTimes()

        If booleanSounds Then
            If booleanCrash Then
                My.Computer.Audio.Play(My.Resources.DIRTcarCrash,
                                  AudioPlayMode.WaitToComplete)

            End If
        End If

        If GetInputState() <> 0 Then
            Application.DoEvents()
        End If


        subDIRTpaintLight(colorRedOff, int32redLightX, int32redLightY, int32redLightW, int32redLightH)
        ' The total is the plain sum; for example, 0.450 + 0.620 = 1.070 s.
        decimalTotalTime = decimalPerceptionTime + decimalReactionTime
        textboxPerceptionTime.Text = decimalPerceptionTime.ToString("0.000", CultureInfo.InvariantCulture)
        textboxPerceptionTime.Refresh()

        textboxReactionTime.Text = decimalReactionTime.ToString("0.000", CultureInfo.InvariantCulture)
        textboxReactionTime.Refresh()

        textboxTotalTime.Text = decimalTotalTime.ToString("0.000", CultureInfo.InvariantCulture)
        textboxTotalTime.Refresh()

        DIRTstopWatch.Reset()

        ' The distance uses the total time, so it covers both seeing the light and pressing Space.
        subDisplayDistances(CDec(textboxSpeed.Text), decimalTotalTime)

        ' Both phases must lie inside the valid range. A timeout in either phase excludes the
        ' whole trial from the averages.
        If decimalReactionTime > 0.009 And _
            decimalPerceptionTime > 0.009 And _
            decimalReactionTime < 9.999 And _
            decimalPerceptionTime < 9.999 Then
            If decimalAVGcounter < 3 And Not booleanCrash Then
                decimalAVGcounter = decimalAVGcounter + 1
            End If

            arrayAVG(3, 1) = arrayAVG(2, 1)
            arrayAVG(3, 2) = arrayAVG(2, 2)
            arrayAVG(3, 3) = arrayAVG(2, 3)

            arrayAVG(2, 1) = arrayAVG(1, 1)
            arrayAVG(2, 2) = arrayAVG(1, 2)
            arrayAVG(2, 3) = arrayAVG(1, 3)

            arrayAVG(1, 1) = Decimal.Parse(textboxPerceptionTime.Text, CultureInfo.InvariantCulture)
            arrayAVG(1, 2) = Decimal.Parse(textboxReactionTime.Text, CultureInfo.InvariantCulture)
            arrayAVG(1, 3) = Decimal.Parse(textboxTotalTime.Text, CultureInfo.InvariantCulture)


            If Not booleanCrash Then
                ' Row 0 holds the averages: column 1 perception, column 2 reaction, column 3
                ' total. These are the values saved to the grid.
                arrayAVG(0, 1) = (arrayAVG(1, 1) + arrayAVG(2, 1) + _
                                          arrayAVG(3, 1)) / decimalAVGcounter
                arrayAVG(0, 2) = (arrayAVG(1, 2) + arrayAVG(2, 2) + _
                                  arrayAVG(3, 2)) / decimalAVGcounter
                arrayAVG(0, 3) = (arrayAVG(1, 3) + arrayAVG(2, 3) + _
                                  arrayAVG(3, 3)) / decimalAVGcounter

                textboxPerceptionTime3.Text = (arrayAVG(0, 1).ToString)
                textboxReactionTime3.Text = (arrayAVG(0, 2).ToString)
                textboxTotalTime3.Text = (arrayAVG(0, 3).ToString)
            End If

        End If
        If decimalAVGcounter > 2 Then
            labelThreeAveraged.BackColor = Color.LawnGreen
            buttonSaveAveragesToGrid.Enabled = True
            buttonPrint.Enabled = True
            booleanAverageReady = True

        Else
            booleanAverageReady = False

        End If
    End Sub
    ''' <summary>
    ''' Toggles between perception-only and full reaction mode, and unchecks audio mode when
    ''' enabling. Setting booleanModeChanged makes the running subStart loop exit on its next poll.
    ''' </summary>
    Private Sub PerceptionTimerOnlyToolStripMenuItem_Click(sender As System.Object, _
                                                          e As System.EventArgs) _
Handles PerceptionTimerOnlyToolStripMenuItem.Click

        If PerceptionTimerOnlyToolStripMenuItem.Checked = True Then
            PerceptionTimerOnlyToolStripMenuItem.Checked = False
            booleanPerceptionTimerOnly = False
            int32CurrentMode = int32constModeReactionTime
        Else
            PerceptionTimerOnlyToolStripMenuItem.Checked = True
            AudioTimerToolStripMenuItem.Checked = False
            booleanPerceptionTimerOnly = True
            int32CurrentMode = int32constModePerceptionTimeOnly
        End If
        booleanModeChanged = True

    End Sub
    ''' <summary>
    ''' Mirrors the perception-only toggle for audio mode. Turning it off returns to full reaction
    ''' mode.
    ''' </summary>
    Private Sub AudioTimerToolStripMenuItem_Click(sender As System.Object, _
                                                      e As System.EventArgs) _
Handles AudioTimerToolStripMenuItem.Click

        If AudioTimerToolStripMenuItem.Checked = True Then
            AudioTimerToolStripMenuItem.Checked = False
            booleanPerceptionTimerOnly = False
            int32CurrentMode = int32constModeReactionTime
        Else
            AudioTimerToolStripMenuItem.Checked = True
            PerceptionTimerOnlyToolStripMenuItem.Checked = False
            booleanPerceptionTimerOnly = True
            int32CurrentMode = int32constModeAudio
        End If
        booleanModeChanged = True

    End Sub

    Private Sub toolstripMenuSounds_Click(sender As System.Object, _
                                        e As System.EventArgs) _
Handles toolstripMenuSounds.Click

        If toolstripMenuSounds.Checked = True Then
            toolstripMenuSounds.Checked = False
            booleanSounds = False
        Else
            toolstripMenuSounds.Checked = True
            booleanSounds = True

        End If

    End Sub

    ''' <summary>
    ''' Marks the current trial as not recorded: the tag input is swapped for the notice and
    ''' booleanCrash is set. Refresh paints immediately, because the timing loops do not return to
    ''' the message loop.
    ''' </summary>
    Public Sub subTimesNotRecordedOn()

        labelTAG.Visible = False
        textboxTAG.Visible = False
        textboxTimeNotRecorded.Visible = True

        textboxTimeNotRecorded.Refresh()
        labelTAG.Refresh()
        textboxTAG.Refresh()

        booleanCrash = True

    End Sub
    ''' <summary>
    ''' Reverses subTimesNotRecordedOn and clears booleanCrash. Every trial calls it before
    ''' measuring, so a crash flag applies only to the trial that produced it.
    ''' </summary>
    Public Sub subTimesNotRecordedOff()
        labelTAG.Visible = True
        textboxTAG.Visible = True
        textboxTimeNotRecorded.Visible = False

        textboxTimeNotRecorded.Refresh()
        labelTAG.Refresh()
        textboxTAG.Refresh()

        booleanCrash = False

    End Sub


    ''' <summary>
    ''' Redraws the yellow light whenever the form repaints, because CreateGraphics drawing is lost
    ''' on repaint.
    ''' </summary>
    Private Sub DIRT_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If booleanYellowLightOn Then
            subDIRTpaintLight(colorYellowOn, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
        End If
    End Sub

    Private Sub RegMenuItem_Click(sender As System.Object, e As System.EventArgs) _
    Handles RegMenuItem.Click

        ' When already licensed, re-registering needs confirmation. No is the default button.
        If booleanLicensed Then 'Checking to see if it's already licensed, in case the user wants to re-register.

            Dim rmsg1 As String
            Dim result1 As DialogResult

            rmsg1 = ""
            rmsg1 = "DIRT is already registered (Licensed)" & _
            Environment.NewLine & Environment.NewLine & _
            "Would you like to re-register with a new license?" & _
            Environment.NewLine & Environment.NewLine


            result1 = MessageBox.Show(rmsg1, "Already Registered", _
                                    MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button2)

            If result1 = DialogResult.No Then
                Exit Sub
            Else
                DIRTreg.ShowDialog()
            End If

        Else
            DIRTreg.ShowDialog()

        End If

    End Sub

    Private Sub HelpMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpMenuItem.Click
        HelpRichTextBox.ShowDialog()
    End Sub

    Private Sub ViewChangeLogToolStripMenuItem_Click(sender As System.Object, e As EventArgs) Handles ViewChangeLogToolStripMenuItem.Click
        ChangeLogRichTextBox.ShowDialog()
    End Sub

    Private Sub ToolStripMenuQuickStart_Click(sender As System.Object, e As EventArgs) Handles ToolStripMenuQuickStart.Click
        DIRTquickStart.ShowDialog()
        If booleanYellowLightOn Then
            subDIRTpaintLight(colorYellowOn, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
        End If
    End Sub

    ''' <summary>
    ''' Paints the yellow light once the form is visible. Unlicensed users also get
    ''' booleanYellowLightOn set and the QuickStart dialog shown on every launch.
    ''' </summary>
    Private Sub DIRT_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        subDIRTpaintLight(colorYellowOn, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
        If Not booleanLicensed Then
            subDIRTpaintLight(colorYellowOn, int32yellowLightX, int32yellowLightY, int32yellowLightW, int32yellowLightH)
            booleanYellowLightOn = True

            DIRTquickStart.ShowDialog()

        Else

        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        DIRTabout.ShowDialog()
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click

        Dim tmpTarget As String

        tmpTarget = Path.GetTempPath

        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        ' The version file is downloaded into the temporary folder as LVI.txt. The temporary
        ' folder is also where the installer would be saved.
        subCheckForNewVersion(stringDIRTcurrentVersion, stringDIRTsetupURL, stringDIRTversionInfoURL, tmpTarget & "LVI.txt", tmpTarget)

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Removes leftover files from a previous check, downloads a one-line version file, and
    ''' compares it with the running version. If they differ and the user agrees, licensed users get
    ''' the installer downloaded and launched, and the application ends. The ByRef parameters are
    ''' only read.
    ''' </summary>
    Private Sub subCheckForNewVersion(ByRef currentVersion As String, ByRef newVersionDownloadLink As String, ByRef versionInfoLink As String, ByRef versionInfoDownloadDestinationFile As String, ByRef NewVersionDownloadDestination As String)

        Dim result1 As DialogResult

        Try
            ' Deleting may fail because the file does not exist. Errors are ignored, since only a
            ' stale copy needs removing.
            My.Computer.FileSystem.DeleteFile(versionInfoDownloadDestinationFile)

        Catch ex As Exception

        End Try
        Try
            My.Computer.FileSystem.DeleteFile(NewVersionDownloadDestination + "dirtsetup.exe")

        Catch ex As Exception

        End Try

        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ex As Exception

        End Try

        Try
            ' The version file is downloaded with a 10-second timeout and overwrite enabled. Any
            ' failure reports a connection problem and abandons the check.
            My.Computer.Network.DownloadFile(versionInfoLink, versionInfoDownloadDestinationFile, "", "", False, 10000, True)
        Catch ex As Exception
            MessageBox.Show("Make sure that you have internet access." & Environment.NewLine & Environment.NewLine & _
                        "Error:  " + ex.Message, "Connection Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Using sr = New StreamReader(versionInfoDownloadDestinationFile)
            Dim newVersion As String = sr.ReadLine

            sr.Close()

            My.Computer.FileSystem.DeleteFile(versionInfoDownloadDestinationFile)

            ' Any difference from the current version string, not only a higher one, counts as a
            ' new version. An empty first line counts as up to date.
            If newVersion <> (currentVersion) And newVersion <> "" Then
                result1 = MessageBox.Show("New version available." + Environment.NewLine + Environment.NewLine + _
                                         "The version that you are using:  " + currentVersion + Environment.NewLine + _
                                         "The latest available version is:  " + newVersion + Environment.NewLine + _
                                         Environment.NewLine + "Do you wish to download and install the latest version?" + Environment.NewLine, "Check for Updates", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)


                If result1 = DialogResult.Yes Then
                    Try

                        If booleanLicensed = True Then
                            ' The installer is downloaded to the temp folder, started, and then
                            ' End stops this application, so the installer runs without the
                            ' program open.
                            My.Computer.Network.DownloadFile(newVersionDownloadLink, NewVersionDownloadDestination + "dirtsetup.exe", "", "", False, 10000, True)

                            System.Diagnostics.Process.Start(NewVersionDownloadDestination + "dirtsetup.exe")
                            End
                        Else
                            MessageBox.Show("Only registered users are entitled to FREE updates." + _
                            Environment.NewLine + Environment.NewLine, "Not Registered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Can't reach web site.  Please try again later." & Environment.NewLine & Environment.NewLine & _
                        "Error:  " + ex.Message, "Connection Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End Try

                End If
            Else
                MessageBox.Show("You are using the latest version.", "Check for Updates", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End Using

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripMenuItemExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemExit.Click

        buttonExit_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Toggles between metric and imperial units and recomputes the distance at once. Full reaction
    ''' mode uses the displayed total, while the perception modes use the last perception time.
    ''' </summary>
    Private Sub MenuItemMetric_Click(sender As System.Object, _
                                     e As System.EventArgs) _
Handles MenuItemMetric.Click

        If MenuItemMetric.Checked = True Then
            MenuItemMetric.Checked = False
            booleanMetric = False
            labelPerHourIs.Text = "MPH is"
            labelMeasurementSystem.Text = "feet."

        Else
            MenuItemMetric.Checked = True
            booleanMetric = True
            labelPerHourIs.Text = "km/h is"
            labelMeasurementSystem.Text = "meters."
        End If

        If int32CurrentMode = int32constModeReactionTime Then
            ' Val reads the leading number from the text. A display of "0.0" or "N/A" gives 0, so
            ' no exception is thrown here.
            subDisplayDistances(CDec(textboxSpeed.Text), CDec(Val(textboxTotalTime.Text)))
        Else
            subDisplayDistances(CDec(textboxSpeed.Text), decimalPerceptionTime)
        End If

    End Sub
    ''' <summary>
    ''' Converts per-hour speed to per-second and multiplies by the time. For km/h: ×1000/3600 gives
    ''' meters per second. For MPH: ×5280/3600 gives feet per second. For example, 60 MPH is 88
    ''' ft/s, and over 1.070 s that is 94.16 ft.
    ''' </summary>
    Private Sub subDisplayDistances(speed As Decimal, totaltime As Decimal)

        If booleanMetric Then

            ' The result is shown unformatted, so a factor such as 1000/3600 can produce a long
            ' run of decimal digits.
            textboxDistanceTraveled.Text = ((speed * 1000 / 3600) * totaltime).ToString

        Else

            textboxDistanceTraveled.Text = ((speed * 5280 / 3600) * totaltime).ToString

        End If
    End Sub

    ''' <summary>
    ''' Clicking the speed box recomputes the distance for the current speed. It chooses the time
    ''' source with the same rule as the units toggle.
    ''' </summary>
    Private Sub textboxSpeed_Click(sender As System.Object, e As System.EventArgs) Handles textboxSpeed.Click
        Dim DecSpeed As Decimal
        Dim DecTotaltime As Decimal

        DecSpeed = CDec(textboxSpeed.Text)
        If int32CurrentMode = int32constModeReactionTime Then
            DecTotaltime = CDec(Val(textboxTotalTime.Text))
        Else
            DecTotaltime = decimalPerceptionTime
        End If
        subDisplayDistances(DecSpeed, DecTotaltime)

    End Sub
    ''' <summary>
    ''' Resets the latest-trial column (perception, reaction, total, distance) to "0.0". Refresh
    ''' shows it immediately.
    ''' </summary>
    Public Sub subClearColumn1()
        textboxPerceptionTime.Text = "0.0"
        textboxPerceptionTime.Refresh()
        textboxReactionTime.Text = "0.0"
        textboxReactionTime.Refresh()
        textboxTotalTime.Text = "0.0"
        textboxTotalTime.Refresh()
        textboxDistanceTraveled.Text = "0.0"
        textboxDistanceTraveled.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the three average boxes and the averaging array, restarting the three-trial count.
    ''' </summary>
    Public Sub subClearRunTimes()
        textboxPerceptionTime3.Text = "0.0"
        textboxPerceptionTime3.Refresh()
        textboxReactionTime3.Text = "0.0"
        textboxReactionTime3.Refresh()
        textboxTotalTime3.Text = "0.0"
        textboxTotalTime3.Refresh()

        subClearArray()

    End Sub
    ''' <summary>
    ''' Clears only the perception boxes, used by the two modes that never show reaction or total,
    ''' and resets the averaging array.
    ''' </summary>
    Public Sub subClearPerceptionTimes()
        textboxPerceptionTime.Text = "0.0"
        textboxPerceptionTime.Refresh()
        textboxPerceptionTime3.Text = "0.0"
        textboxPerceptionTime3.Refresh()

        subClearArray()

    End Sub

    Private Sub toolstripMenuPrint_Click(sender As System.Object, e As System.EventArgs) Handles toolstripMenuPrint.Click
        buttonPrint_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Appends the current averages as one grid row. The row holds the tag, mode name, date and
    ''' time, and the three average columns. It then resets the counters so three new trials are
    ''' needed before the next save. The row limit depends on whether the copy is licensed.
    ''' </summary>
    Private Sub buttonSaveAveragesToGrid_Click(sender As System.Object, e As System.EventArgs) Handles buttonSaveAveragesToGrid.Click
        Dim rowIndex As Integer

        If booleanLicensed Then
            int32MaxRecords = int32constMaxRecordsRegistered
        Else
            int32MaxRecords = int32constMaxRecordsUnRegistered
        End If
        ' Saving is allowed while RowCount is at most int32MaxRecords.
        If DGV.RowCount <= int32MaxRecords Then
            buttonSaveAveragesToGrid.Enabled = False
            labelThreeAveraged.BackColor = Color.Red
            decimalAVGcounter = 0

            int32arrayRowCounter = int32arrayRowCounter + 1

            rowIndex = DGV.Rows.Add

            ' PadRight(3) keeps tags aligned to at least three characters in the grid and in the
            ' printed report.
            DGV.Rows(rowIndex).Cells(0).Value = textboxTAG.Text.Trim.PadRight(3)
            Select Case int32CurrentMode
                Case int32constModeReactionTime
                    stringCurrentMode = "Visual Reaction"
                Case int32constModePerceptionTimeOnly
                    stringCurrentMode = "Visual Perception"
                    ' Perception-only modes never fill the total average, so the perception
                    ' average is copied into it. The saved total column therefore always has a
                    ' value.
                    arrayAVG(0, 3) = arrayAVG(0, 1)
                Case int32constModeAudio
                    stringCurrentMode = "Audio Perception"
                    arrayAVG(0, 3) = arrayAVG(0, 1)
            End Select
            DGV.Rows(rowIndex).Cells(1).Value = stringCurrentMode

            DGV.Rows(rowIndex).Cells(2).Value = DateTime.Now.ToString("MM/dd/yyyy")
            DGV.Rows(rowIndex).Cells(3).Value = DateTime.Now.ToString("HH:mm:ss")
            Dim MyHour As Integer
            ' The hour is read in 24-hour form; for example, "14:05:09" gives 14. Hours of 12 and
            ' later are shaded gray when highlighting is on.
            MyHour = CInt(DateTime.Now.ToString("HH:mm:ss").Substring(0, 2))

            If booleanGridHighlighting Then
                If MyHour >= 12 Then
                    DGV.Rows(rowIndex).DefaultCellStyle.BackColor = Color.LightGray
                End If
            End If
            DGV.Rows(rowIndex).Cells(4).Value = arrayAVG(0, 1).ToString("0.000", CultureInfo.InvariantCulture)
            DGV.Rows(rowIndex).Cells(5).Value = arrayAVG(0, 2).ToString("0.000", CultureInfo.InvariantCulture)
            DGV.Rows(rowIndex).Cells(6).Value = arrayAVG(0, 3).ToString("0.000", CultureInfo.InvariantCulture)


            labelTitle.Focus()
            subTimesNotRecordedOff()
            subClearColumn1()
            ' Clearing the run times also clears the array and resets the counter. The saved
            ' averages cannot be saved twice.
            subClearRunTimes()
        Else
            subTimesNotRecordedOff()
            MessageBox.Show("Maximum number of saved averages " & _
                       "(" & int32MaxRecords.ToString & ") reached", _
            "Save Error", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Zeroes the 4×4 averaging array: row 0 holds the averages and rows 1 to 3 the last three
    ''' trials. Resetting the counter and booleanAverageReady disables Save and Print until three
    ''' new valid trials exist.
    ''' </summary>
    Public Sub subClearArray()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 3
            For j = 0 To 3
                arrayAVG(i, j) = 0

            Next
        Next
        decimalAVGcounter = 0
        booleanAverageReady = False
        labelThreeAveraged.BackColor = Color.Red
        buttonSaveAveragesToGrid.Enabled = False
        buttonPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds the whole report as one fixed-width text block in stringWholePage, one line per saved
    ''' row. It then lets the user choose a printer. Printing happens in PrintPage.
    ''' </summary>
    Private Sub buttonPrint_Click(sender As System.Object, e As System.EventArgs) Handles buttonPrint.Click
        Dim printRows As Integer
        Dim tag As String
        Dim mode As String
        Dim printDate As String
        Dim printTime As String
        Dim ptime As String
        Dim rtime As String
        Dim ttime As String



        ' RowCount − 1 leaves out the last grid row, matching the Count − 2 bounds of the save and
        ' highlighting loops.
        printRows = DGV.RowCount - 1
        If printRows > 0 Then
            stringWholePage = stringPrintHeader & "DIRT report for " & stringLicensee & " on " & DateTime.Now.ToString("MMM d, yyyy HH:mm tt") & Environment.NewLine & Environment.NewLine
            stringWholePage &= "TAG   Mode                   Date        Time     PTime   RTime   TTime" & Environment.NewLine
            stringWholePage &= "---   -----------------   ----------   --------   -----   -----   -----" & Environment.NewLine

            Dim spc1 As String
            Dim spc2 As String

            spc1 = "   "
            spc2 = "     "


            For n As Integer = 0 To printRows - 1

                tag = DGV.Rows(n).Cells(0).Value.ToString & spc1
                mode = DGV.Rows(n).Cells(1).Value.ToString.PadRight(17) & spc1
                printDate = DGV.Rows(n).Cells(2).Value.ToString & spc1
                printTime = DGV.Rows(n).Cells(3).Value.ToString & spc1
                ' In perception-only state, a row whose perception cell equals 0 prints "N/A" for
                ' the perception and reaction columns. spc2 adds two more spaces than spc1 to keep
                ' the columns aligned.
                If booleanPerceptionTimerOnly And _
                    DGV.Rows(n).Cells(4).Value = 0 Then
                    ptime = "N/A" & spc2
                    rtime = "N/A" & spc2
                Else
                    ptime = DGV.Rows(n).Cells(4).Value.ToString & spc1
                    rtime = DGV.Rows(n).Cells(5).Value.ToString & spc1
                End If
                ttime = DGV.Rows(n).Cells(6).Value.ToString

                stringWholePage &= tag & mode & printDate & printTime & ptime & rtime & ttime & Environment.NewLine

            Next n

            PrintDialog1.Document = PrintDocument1
            Dim result1 As DialogResult = PrintDialog1.ShowDialog()

            If result1 = DialogResult.OK Then
                PrintDocument1.Print()
            End If
            textboxFocus.Focus()
        Else
            MessageBox.Show("No saved averages to print", "Prinr Error", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation)

        End If
    End Sub
    ''' <summary>
    ''' Draws the entire report string once at (100, 100) in monospaced Courier New so the padded
    ''' columns line up. HasMorePages is never set, so only one page is produced.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e _
    As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrintDocument1.PrintPage

        e.Graphics.DrawString(stringWholePage, New Font _
        ("Courier New", 12, FontStyle.Bold), Brushes.Black, _
           100, 100)

    End Sub

    ''' <summary>
    ''' Changes the speed in steps of 10, and only when the box holds an integer. Decrement events
    ''' (the upper arrow on a vertical bar) raise the speed, and increment events lower it. Raising
    ''' stops once the value reaches 150 or more, and lowering stops at 20 or less; for example, 30
    ''' goes to 20, and 20 stays 20.
    ''' </summary>
    Private Sub vscrollbarSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vscrollbarSpeed.Scroll

        Dim thisValue As Integer
        If (Integer.TryParse(textboxSpeed.Text, thisValue)) Then

            Select Case e.Type
                Case ScrollEventType.SmallDecrement, ScrollEventType.LargeDecrement
                    If (thisValue < 150) Then
                        thisValue += 10
                    End If
                Case ScrollEventType.SmallIncrement, ScrollEventType.LargeIncrement
                    If (thisValue > 20) Then
                        thisValue -= 10
                    End If
            End Select
            Me.textboxSpeed.Text = thisValue.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Creates the data file empty if it does not exist, then adds one grid row per CSV line,
    ''' splitting on commas. Each line's values fill the cells in column order. An empty file adds
    ''' no rows.
    ''' </summary>
    Public Sub subLoadData(stringFileName As String)

        Dim dataFileName As String
        If Not File.Exists(stringFileName) Then
            ' The file is created at the fixed local application data path, not at stringFileName.
            ' The two agree only because DIRT_Load passes that same path.
            dataFileName = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" & "DIRTdata.CSV"
            Dim _writer As StreamWriter = File.CreateText(dataFileName)
            _writer.Close()
        End If

        Using _fileContent As FileStream = File.OpenRead(stringFileName)

            Using _reader As StreamReader = New StreamReader(_fileContent)
                Dim _DIRTdata As String = _reader.ReadLine
                While Not _DIRTdata Is Nothing
                    Dim _results() As String = _DIRTdata.Split(New Char() {","c})
                    ' The next line is read before the current values are added, so the loop ends
                    ' when ReadLine returns Nothing at the end of the file.
                    _DIRTdata = _reader.ReadLine
                    Dim rowIndex As Integer = DGV.Rows.Add
                    DGV.Rows(rowIndex).SetValues(_results)

                End While

            End Using
        End Using
        ' Loaded rows get the afternoon shading right away when highlighting is on.
        If booleanGridHighlighting Then
            subGridHighlighting(colorLightGray)
        End If

    End Sub
    ''' <summary>
    ''' Colors every row whose DIRTtime hour is 12 or later with the given color. Passing white
    ''' removes the shading. Morning rows are never touched. The last grid row is skipped.
    ''' </summary>
    Public Sub subGridHighlighting(ByVal HC As Color)
        Dim tmpHour As Integer
        For i As Integer = 0 To DGV.Rows.Count - 2
            ' Takes the hour from the first two characters of the time text, which the save
            ' handler writes in HH:mm:ss form.
            tmpHour = CInt(DGV.Rows(i).Cells("DIRTtime").Value.Substring(0, 2))

            If tmpHour >= 12 Then
                DGV.Rows(i).DefaultCellStyle.BackColor = HC
            End If

        Next
    End Sub
    ''' <summary>
    ''' Overwrites the CSV file with every grid row except the last, one line per row, with cells
    ''' separated by commas. No quoting is added, so a comma inside a cell would split it into two
    ''' fields on reload.
    ''' </summary>
    Public Sub MenuItemSaveGrid_Click(sender As System.Object, e As System.EventArgs) Handles MenuItemSaveGrid.Click

        Dim _writer As StreamWriter
        Dim dataFileName As String
        dataFileName = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" & "DIRTdata.CSV"

        _writer = File.CreateText(dataFileName)


        For i As Integer = 0 To DGV.Rows.Count - 2
            For j As Integer = 0 To DGV.Columns.Count - 1
                If j > 0 Then
                    _writer.Write(",")
                End If
                ' A cell whose value is Nothing is written as an empty field.
                _writer.Write("{0}", DGV.Rows(i).Cells(j).Value)
            Next
            _writer.WriteLine()
        Next
        _writer.Close()
    End Sub

    ''' <summary>
    ''' Limits the tag to digits, uppercase letters and Backspace, and converts lowercase letters to
    ''' uppercase. Everything else is discarded, which also keeps commas out of the CSV data.
    ''' </summary>
    Private Sub textboxTAG_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles textboxTAG.KeyPress

        Select Case e.KeyChar
            Case "0"c To "9"c, "A"c To "Z"c, ChrW(Keys.Back)
                'Let it process
                e.Handled = False
            Case "a"c To "z"c
                'Change the case of the letter.
                e.KeyChar = Char.ToUpper(e.KeyChar)

                'Then let it be processed.
                e.Handled = False
            Case Else

                'Discard all other input.
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Toggles afternoon shading and repaints the affected rows at once, using white to undo the
    ''' gray.
    ''' </summary>
    Private Sub ToolStripMenuHighlighting_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuHighlighting.Click

        If ToolStripMenuHighlighting.Checked Then
            ToolStripMenuHighlighting.Checked = False
            booleanGridHighlighting = False
            subGridHighlighting(colorWhite)
        Else
            ToolStripMenuHighlighting.Checked = True
            booleanGridHighlighting = True
            subGridHighlighting(colorLightGray)
        End If

    End Sub
    ''' <summary>
    ''' Writes the stopwatch's timing source and resolution to the console.
    ''' </summary>
    Private Sub buttonTimerProperties_Click(sender As System.Object, e As System.EventArgs) Handles buttonTimerProperties.Click

        If Stopwatch.IsHighResolution Then
            Console.WriteLine("Operations timed using the system's high-resolution performance counter.")
        Else
            Console.WriteLine("Operations timed using the DateTime class.")
        End If

        ' Get the Stopwatch timer frequency. The frequency is the 
        ' number of ticks per second. 
        Dim frequency As Long = Stopwatch.Frequency
        Console.WriteLine("  Timer frequency in ticks per second = {0}", _
             frequency)
        ' Nanoseconds per tick is 10⁹ divided by the tick frequency; for example, 10,000,000 ticks
        ' per second gives 100 ns.
        Dim nanosecPerTick As Long = (1000 * 1000 * 1000) / frequency
        Console.WriteLine("  Timer is accurate within {0} nanoseconds", _
             nanosecPerTick)
    End Sub
    ''' <summary>
    ''' Shared version of the same timer report, needing no form instance.
    ''' </summary>
    Shared Sub DisplayTimerProperties()
        ' Display the timer frequency and resolution.
        If Stopwatch.IsHighResolution Then
            Console.WriteLine("Operations timed using the system's high-resolution performance counter.")
        Else
            Console.WriteLine("Operations timed using the DateTime class.")
        End If

        Dim frequency As Long = Stopwatch.Frequency
        Console.WriteLine("  Timer frequency in ticks per second = {0}", frequency)
        Dim nanosecPerTick As Long = (1000 * 1000 * 1000) / frequency
        Console.WriteLine("  Timer is accurate within {0} nanoseconds", nanosecPerTick)
    End Sub

    ''' <summary>
    ''' Stops the stopwatch while the pop sound plays and resumes it afterwards, so the playback
    ''' time is not counted in the measurement.
    ''' </summary>
    Private Sub subPlayWaveSound()
        DIRTstopWatch.Stop()

        'Play a little wav file (sound) 
        My.Computer.Audio.Play(My.Resources.PopSound20,
                               AudioPlayMode.WaitToComplete)


        DIRTstopWatch.Start()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

    End Sub


End Class
