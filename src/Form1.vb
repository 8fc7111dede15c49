Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Gates the countdown. Only Calculate sets it, after all four fields pass validation, and
    ''' every edit clears it, so Tick never converts text that failed a check.
    ''' </summary>
    Dim boolActivate As Boolean = False

    ''' <summary>
    ''' Runs once a second (Interval 1000). The clock always updates; the countdown runs only while
    ''' boolActivate is set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Display Current Time
        Dim intCurHour As Integer, intCurMinute As Integer, intCurSecond As Integer
        Dim intCurTotalSec As Integer

        Dim intEndTotalSec As Integer
        Dim intRemainSec As Integer

        Dim intRemainHour As Integer, intRemainMinute As Integer, intRemainSecond As Integer
        Dim tsRemainTime As TimeSpan
        Dim intThreshHold As Integer

        'Get current time, read once so that its parts agree
        Dim dtNow As DateTime = DateTime.Now
        intCurHour = dtNow.TimeOfDay.Hours
        intCurMinute = dtNow.TimeOfDay.Minutes
        intCurSecond = dtNow.TimeOfDay.Seconds
        txtCurrentTime.Text = Format(dtNow, "H:mm:ss")

        ' For 14:05:30 the current total is 14*3600 + 5*60 + 30 = 50730 seconds.
        If boolActivate = True Then
            'Conver current time to total seconds
            intCurTotalSec = intCurHour * 3600 + _
                            intCurMinute * 60 + _
                            intCurSecond

            'Convert assigned time to total seconds
            intEndTotalSec = Convert.ToInt16(txtHours.Text) * 3600 + _
                             Convert.ToInt16(txtMinutes.Text) * 60 + _
                             Convert.ToInt16(txtSeconds.Text)

            'Get remaining seconds
            intRemainSec = intEndTotalSec - intCurTotalSec
            ' The end time counts as today, so an end earlier than now gives a negative remainder.
            tsRemainTime = TimeSpan.FromSeconds(intRemainSec)

            'Decomposition of remaining TimeSpan 
            intRemainHour = tsRemainTime.Hours
            ' A negative TimeSpan has negative parts (-90 s is -1 min -30 s); clamping shows 0 : 0
            ' : 0 instead.
            If intRemainHour < 0 Then intRemainHour = 0
            intRemainMinute = tsRemainTime.Minutes
            If intRemainMinute < 0 Then intRemainMinute = 0
            intRemainSecond = tsRemainTime.Seconds
            If intRemainSecond < 0 Then intRemainSecond = 0

            'Format remaining time
            txtRemainTime.Text = intRemainHour & " : " & _
                                 intRemainMinute & " : " & _
                                 intRemainSecond

            'Popup from the taskbar when the remaining seconds reach the threshold
            intThreshHold = Convert.ToInt16(txtOnTopSeconds.Text)
            ' True only with under a minute left and the end not past. Restoring on every tick undoes
            ' a minimize within a second.
            If intRemainSec >= 0 And intRemainHour = 0 And intRemainMinute = 0 And intRemainSecond <= intThreshHold Then
                Me.WindowState = FormWindowState.Normal
                txtRemainTime.BackColor = Color.Yellow
                'Make a sound during the first 5 seconds after reaching the threshold
                If intRemainSecond > intThreshHold - 5 Then
                    Beep()
                End If
            End If
        End If
    End Sub

    Private Sub cmdCalculateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculateTime.Click
        'Begin calculating Remaining Time
        If validateTimeModule.validateHour(txtHours.Text) And _
           validateTimeModule.validateMinute(txtMinutes.Text) And _
           validateTimeModule.validateSecond(txtSeconds.Text) And _
           validateTimeModule.validateSecond(txtOnTopSeconds.Text) Then
            boolActivate = True
            txtRemainTime.BackColor = Color.White
        Else
            boolActivate = False
        End If
    End Sub

    Private Sub txtHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours.TextChanged
        If Not validateTimeModule.validateHour(txtHours.Text) Then txtRemainTime.Text = "Not a valid hour"
        ' Cleared even for a valid entry, so Calculate must be pressed again after any change.
        boolActivate = False
    End Sub

    Private Sub txtMinutes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinutes.TextChanged
        If Not validateTimeModule.validateMinute(txtMinutes.Text) Then txtRemainTime.Text = "Not a valid minute"
        boolActivate = False
    End Sub

    Private Sub txtSeconds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeconds.TextChanged
        If Not validateTimeModule.validateSecond(txtSeconds.Text) Then txtRemainTime.Text = "Not a valid second"
        boolActivate = False
    End Sub

    Private Sub txtOnTopSeconds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOnTopSeconds.TextChanged
        If Not validateTimeModule.validateSecond(txtOnTopSeconds.Text) Then txtRemainTime.Text = "Not a valid second"
        boolActivate = False
    End Sub

End Class
