''' <summary>
''' Drives a shown Form1 as a user would: its fields, its Calculate button and its Timer1 ticks.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so each test gets its own form,
    ''' shown in the constructor and disposed by Dispose after the test.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Raises Timer1.Tick, as its one-second interval does.
    Private Sub Tick()
        ' OnTick is protected, so it is reached by reflection; the call runs the Tick handler at
        ' once on the test thread, so the next line already sees its effects.
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.Timer1, {EventArgs.Empty})
    End Sub

    ' Enters an end time this many seconds from now, today (never before midnight), presses
    ' Calculate and ticks, all early in one second so that the tick counts from the same now.
    ' Hours may be 24 and minutes or seconds 60, so any now up to 23:59:59 plus 3661 s fits.
    Private Sub CalculateEndInAndTick(seconds As Integer, onTop As String)
        ' Waiting until the first half of a second leaves about 500 ms for the steps below; if the
        ' second changed before the tick, the remaining time would come out one second short.
        Do While Now.Millisecond > 500
            Threading.Thread.Sleep(20)
        Loop
        Dim t = Now.TimeOfDay
        ' For example, at 10:15:20 plus 3661 s, endSec is 36920 + 3661 = 40581, which gives 11 h,
        ' then rest 981 gives 16 min and 21 s.
        Dim endSec = Math.Max(0, t.Hours * 3600 + t.Minutes * 60 + t.Seconds + seconds)
        ' At 23:59:59 plus 3661 s, endSec is 90060, so hours is capped at 24, rest is 3660,
        ' minutes is capped at 60 and seconds comes out as 60.
        Dim hours = Math.Min(24, endSec \ 3600)
        Dim rest = endSec - hours * 3600
        Dim minutes = Math.Min(60, rest \ 60)
        form.txtHours.Text = hours.ToString()
        form.txtMinutes.Text = minutes.ToString()
        form.txtSeconds.Text = (rest - minutes * 60).ToString()
        form.txtOnTopSeconds.Text = onTop
        ' Calculate must run before the tick, because the tests below show that an edit stops the
        ' countdown until Calculate is pressed.
        form.cmdCalculateTime.PerformClick()
        Tick()
    End Sub

    ' Runs the message loop, as the program's own does, until done or five seconds have passed, and
    ' gives the time just before its last pass, so that a tick in that pass can be checked.
    Private Function PumpUntil(done As Func(Of Boolean)) As Date
        Dim before = Now
        Dim giveUp = before.AddSeconds(5)
        ' Timing out does not fail the test; the caller's assertion decides.
        Do Until done() OrElse Now > giveUp
            ' This is taken before each pass, so a return right after the condition turns true
            ' gives the time from just before the pass that set it.
            before = Now
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return before
    End Function

    <Fact>
    Public Sub StartOpensTheBidTimerWindow()
        Assert.Same(GetType(Form1), GetType(Form1).Assembly.EntryPoint.DeclaringType)
        Assert.True(form.Visible)
        Assert.Equal("Bid Timer", form.Text.Trim())
        Assert.NotNull(form.Icon)
        Assert.Equal("2:On Top Seconds", form.GroupBox4.Text)
        Assert.Equal("Enter the hour the auction ends here.", form.ToolTip1.GetToolTip(form.txtHours))
    End Sub

    <Fact>
    Public Sub Timer1ShowsTheComputerTime()
        Dim seen = Format(PumpUntil(Function() form.txtCurrentTime.Text <> ""), "H:mm:ss")
        ' The tick may have come in that last pass or a second later, so either formatted time is
        ' accepted.
        Assert.Contains(form.txtCurrentTime.Text, {seen, Format(Now, "H:mm:ss")})
    End Sub

    <Fact>
    Public Sub CalculateCountsDownToTheEndTime()
        CalculateEndInAndTick(3661, "30")
        ' 3661 s is 1 h 1 min 1 s, shown unpadded; it is white because it is well above the 30
        ' on-top seconds.
        Assert.Equal("1 : 1 : 1", form.txtRemainTime.Text)
        Assert.Equal(Color.White, form.txtRemainTime.BackColor)
    End Sub

    <Fact>
    Public Sub AnEndAlreadyPastShowsZero()
        form.WindowState = FormWindowState.Minimized
        PumpUntil(Function() form.WindowState = FormWindowState.Minimized)
        CalculateEndInAndTick(-90, "30")
        Assert.Equal("0 : 0 : 0", form.txtRemainTime.Text)
        ' This waits the full five seconds to show that an end already past never restores the
        ' window.
        PumpUntil(Function() form.WindowState = FormWindowState.Normal)
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
    End Sub

    <Fact>
    Public Sub BadFieldsAreNamedAndDoNotStartTheCountdown()
        form.txtHours.Text = "25"
        ' Setting Text alone validates the field, with no click needed.
        Assert.Equal("Not a valid hour", form.txtRemainTime.Text)
        form.txtMinutes.Text = "61"
        ' The message follows the field just edited, even while hours is still 25.
        Assert.Equal("Not a valid minute", form.txtRemainTime.Text)
        form.txtSeconds.Text = ""
        Assert.Equal("Not a valid second", form.txtRemainTime.Text)
        form.txtHours.Text = "0"
        form.txtMinutes.Text = "0"
        form.txtSeconds.Text = "0"
        form.txtOnTopSeconds.Text = "x"
        form.cmdCalculateTime.PerformClick()
        Tick()
        ' The old message stays, so neither Calculate nor the tick started a countdown.
        Assert.Equal("Not a valid second", form.txtRemainTime.Text)
    End Sub

    <Fact>
    Public Sub AnyEditStopsTheCountdownUntilCalculate()
        CalculateEndInAndTick(3661, "30")
        For Each field In {form.txtHours, form.txtMinutes, form.txtSeconds, form.txtOnTopSeconds}
            ' A leading zero, as "11" to "011", keeps the value valid but still counts as an edit.
            field.Text = "0" & field.Text
            form.txtRemainTime.Text = ""
            Tick()
            Assert.Equal("", form.txtRemainTime.Text)
            ' Pressing Calculate restarts the countdown, so the next field's edit is tested from a
            ' running state.
            form.cmdCalculateTime.PerformClick()
        Next
        Tick()
        Assert.NotEqual("", form.txtRemainTime.Text)
    End Sub

    <Fact>
    Public Sub AtOnTopSecondsTheWindowIsRestoredAndTurnsYellow()
        form.WindowState = FormWindowState.Minimized
        PumpUntil(Function() form.WindowState = FormWindowState.Minimized)
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
        CalculateEndInAndTick(30, "30")
        ' 30 s left equals the 30 on-top seconds, which is the point at which the window is
        ' restored and the field turns yellow.
        Assert.Equal("0 : 0 : 30", form.txtRemainTime.Text)
        Assert.Equal(Color.Yellow, form.txtRemainTime.BackColor)
        PumpUntil(Function() form.WindowState = FormWindowState.Normal)
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        CalculateEndInAndTick(3661, "30")
        ' Recalculating to a far end turns the field back to white.
        Assert.Equal(Color.White, form.txtRemainTime.BackColor)
    End Sub
End Class

Public Class ValidateTimeModuleTests
    <Fact>
    Public Sub EachFieldAcceptsOnlyItsRange()
        Assert.True(validateTimeModule.validateHour("0"))
        ' 24 and 60 are accepted, matching what CalculateEndInAndTick may enter.
        Assert.True(validateTimeModule.validateHour("24"))
        Assert.False(validateTimeModule.validateHour("25"))
        Assert.False(validateTimeModule.validateHour("-1"))
        Assert.True(validateTimeModule.validateMinute("60"))
        Assert.False(validateTimeModule.validateMinute("61"))
        Assert.False(validateTimeModule.validateMinute("-1"))
        Assert.True(validateTimeModule.validateSecond("60"))
        Assert.False(validateTimeModule.validateSecond("61"))
        Assert.False(validateTimeModule.validateSecond("-1"))
        Assert.False(validateTimeModule.validateSecond("99999"))
    End Sub
End Class
