''' <summary>
''' Tests the help windows and the timer-properties button: quick-start lines written into their
''' box, the help text loaded on open, and the Stopwatch frequency and resolution written to the
''' console.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub QuickStart_WritesEachLineIntoItsBox_AndAnEmptyLineAddsNothing()
        Dim box = Global.DIRT.My.MyProject.Forms.DIRTquickStart.richtextboxDisplayQSH
        box.Clear()

        ' The empty line adds nothing, so the box holds only the first line and its line feed;
        ' carriage returns are stripped before comparing.
        subDisplayLineSlowly("Hold Shift", "left", 12)
        subDisplayLineSlowly("", "center", 12)

        Assert.Equal("Hold Shift" & vbLf, box.Text.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub Help_LoadsTheDIRThelpText()
        Dim help As New HelpRichTextBox
        ' With no queued answers, any dialog would be recorded and cancelled; an empty Texts shows
        ' that loading opened none.
        Using answerer As New ModalAnswerer()
            Raise(help, "OnLoad", EventArgs.Empty)
            Assert.Empty(answerer.Texts)
        End Using

        Assert.Contains("tap the 'Space Bar' to stop the timers", help.richtextboxHelp.Text)
    End Sub

    <Fact>
    Public Sub TButton_WritesTheTimerFrequencyAndResolutionToTheConsole()
        Dim form As New Global.DIRT.DIRT
        Dim console As New StringWriter
        Dim saved = System.Console.Out
        System.Console.SetOut(console)
        Try
            Raise(form.buttonTimerProperties, "OnClick", EventArgs.Empty)
        Finally
            System.Console.SetOut(saved)
        End Try

        Assert.Contains("Timer frequency in ticks per second = " & Stopwatch.Frequency, console.ToString)
        ' Resolution is 10^9 nanoseconds divided by ticks per second, using integer division; at
        ' 10,000,000 ticks per second that gives 100.
        Assert.Contains("Timer is accurate within " & (1000000000L \ Stopwatch.Frequency) & " nanoseconds", console.ToString)
    End Sub

End Class
