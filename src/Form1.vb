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
        Dim decCurHour As Integer, decCurMinute As Integer, decCurSecond As Integer
        Dim decCurTotalSec As Integer

        Dim decEndTotalSec As Integer
        Dim decRemainSec As Integer

        Dim decRemainHour As Integer, decRemainMinute As Integer, decRemainSecond As Integer
        Dim tsEndSeconds As TimeSpan
        Dim decThreshHold As Integer

        'Get current time, read once so that its parts agree
        Dim dtNow As DateTime = DateTime.Now
        decCurHour = dtNow.TimeOfDay.Hours
        decCurMinute = dtNow.TimeOfDay.Minutes
        decCurSecond = dtNow.TimeOfDay.Seconds
        txtCurrentTime.Text = Format(dtNow, "H:mm:ss")

        ' For 14:05:30 the current total is 14*3600 + 5*60 + 30 = 50730 seconds.
        If boolActivate = True Then
            'Conver current time to total seconds
            decCurTotalSec = decCurHour * 3600 + _
                            decCurMinute * 60 + _
                            decCurSecond

            'Convert assigned time to total seconds
            decEndTotalSec = Convert.ToInt16(txtHours.Text) * 3600 + _
                             Convert.ToInt16(txtMinutes.Text) * 60 + _
                             Convert.ToInt16(txtSeconds.Text)

            'Get remaining seconds
            decRemainSec = decEndTotalSec - decCurTotalSec
            ' The end time counts as today, so an end earlier than now gives a negative remainder.
            tsEndSeconds = TimeSpan.FromSeconds(decRemainSec)

            'Decomposition of remaining TimeSpan 
            decRemainHour = tsEndSeconds.Hours
            ' A negative TimeSpan has negative parts (-90 s is -1 min -30 s); clamping shows 0 : 0
            ' : 0 instead.
            If decRemainHour < 0 Then decRemainHour = 0
            decRemainMinute = tsEndSeconds.Minutes
            If decRemainMinute < 0 Then decRemainMinute = 0
            decRemainSecond = tsEndSeconds.Seconds
            If decRemainSecond < 0 Then decRemainSecond = 0

            'Format remaining time
            txtRemainTime.Text = decRemainHour & " : " & _
                                 decRemainMinute & " : " & _
                                 decRemainSecond

            'Popup from the taskbar when the remaining seconds reach the threshold
            decThreshHold = Convert.ToInt16(txtOnTopSeconds.Text)
            ' True only with under a minute left and the end not past. Restoring on every tick undoes
            ' a minimize within a second.
            If decRemainSec >= 0 And decRemainHour = 0 And decRemainMinute = 0 And decRemainSecond <= decThreshHold Then
                Me.WindowState = FormWindowState.Normal
                txtRemainTime.BackColor = Color.Yellow
                'Make a sound during the first 5 seconds after reaching the threshold
                If decRemainSecond > decThreshHold - 5 Then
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
