' DIRT keeps its state in DIRTmodule, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives DIRT's forms as a person would, without showing them.
Friend Module Helpers

    Friend ReadOnly DataFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "DIRTdata.CSV")
    Friend Const RegistryKey As String = "Software\ALRORIO Software\DIRT"

    ' Removes the registration and the averages file that DIRT and the tests write.
    Friend Sub CleanUp()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(RegistryKey, False)
        File.Delete(DataFile)
        Global.DIRT.My.MySettings.Default.Reload()
        booleanCrash = False    ' as the next run leaves it after one that timed out
    End Sub

    ' A main form after its Load handler ran, as when DIRT starts.
    Friend Function LoadedDIRT() As Global.DIRT.DIRT
        Dim form As New Global.DIRT.DIRT
        form.DIRT_Load(form, EventArgs.Empty)
        Return form
    End Function

    ' Raises an event through the control's On... method, so the handler wired with Handles runs.
    Friend Sub Raise(target As Object, onMethod As String, args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic,
                                   Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    Friend Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    ' A control's own Visible flag (Mono's is_visible); Visible itself is False on a form never shown.
    Friend Function OwnVisible(control As Control) As Boolean
        Return CBool(GetType(Control).GetField("is_visible", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(control))
    End Function

    ' One timed run of the visual reaction timer, from the times the key loops measure.
    Friend Sub VisualRun(form As Global.DIRT.DIRT, perception As Decimal, reaction As Decimal)
        decimalPerceptionTime = perception
        decimalReactionTime = reaction
        form.subDisplayAllTimes()
    End Sub

    ' While it lives, closes each modal message box or dialog that opens with the next answer
    ' (Cancel when none is left) and records its text.
    Friend Class ModalAnswerer
        Implements IDisposable

        Friend ReadOnly Texts As New List(Of String)
        Private ReadOnly answers As Queue(Of DialogResult)
        Private WithEvents ticker As New Timer With {.Interval = 50, .Enabled = True}

        Friend Sub New(ParamArray answers() As DialogResult)
            Me.answers = New Queue(Of DialogResult)(answers)
        End Sub

        Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
            For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                Dim message = modal.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Texts.Add(If(message Is Nothing, modal.Text, CStr(message.GetValue(modal))))
                modal.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.Cancel)
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ticker.Dispose()
        End Sub
    End Class

End Module
