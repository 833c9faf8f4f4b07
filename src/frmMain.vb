''' <summary>
''' Counts down the minutes to a planned power-outage time and shuts Windows down shortly before it.
''' Picking a group parses a time from its text onto today's date in dtpOffTimer1, moving it to
''' tomorrow if it has passed. ChangeTimer then either starts the tick timer or, within 10 minutes,
''' stops it and shows a notice. Each tick recomputes the count through GetCountDown and keeps the
''' last count only in lblCountDown.Text. It warns as the count crosses 60, 10 and 6, then runs the
''' shutdown at 5 or fewer.
''' </summary>
Public Class frmMain

    Private Sub cmbGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroup.SelectedIndexChanged
        Label3.Visible = True
        dtpOffTimer2.Visible = True
        dtpOffTimer2.Visible = False
        Label3.Visible = False
        ' Hours come from characters 1–2 and minutes from 4–5, so text starting "18:20" gives
        ' today at 18:20; other characters there make the conversion throw.
        dtpOffTimer1.Value = New Date(Now.Year, Now.Month, Now.Day, Mid(cmbGroup.Text, 1, 2), Mid(cmbGroup.Text, 4, 2), 0)

        ' A past time rolls to tomorrow, so choosing 06:00 at 07:00 counts about 1380 minutes
        ' instead of a negative number.
        If dtpOffTimer1.Value < Now Then
            dtpOffTimer1.Value = dtpOffTimer1.Value.AddDays(1)
        End If
        If dtpOffTimer2.Value < Now Then
            dtpOffTimer2.Value = dtpOffTimer2.Value.AddDays(1)
        End If

        ChangeTimer()

    End Sub

    Private Sub ChangeTimer()

        lblCountDown.Text = GetCountDown()
        ' Negative counts also land here, and with ticking stopped the tick's shutdown step does
        ' not run until another group is chosen.
        If Val(lblCountDown.Text) <= 10 Then
            tmrCountDown.Enabled = False
            NotifyIcon.BalloonTipText = "10分以内に計画停電の予定時間です。今すぐ終了の準備をすることをおすすめします。" & vbNewLine & "別の時間を指定するまで、カウントダウンは停止します。"
            NotifyIcon.ShowBalloonTip(10000)
            lblStatus.Text = "カウント停止中"

        Else
            tmrCountDown.Enabled = True
            lblStatus.Text = "計画停電予定時間まであと"
        End If


    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NotifyIcon.Icon = Me.Icon
        NotifyIcon.Text = "計画停電オフタイマー"
        NotifyIcon.Visible = True
        NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon.BalloonTipTitle = "計画停電オフタイマーからのお知らせ"

    End Sub

    Private Function GetCountDown() As Integer
        Dim CountDown As Integer

        ' The second picker counts only while visible and earlier than the first.
        If dtpOffTimer1.Value > dtpOffTimer2.Value And dtpOffTimer2.Visible = True Then
            CountDown = DateDiff(DateInterval.Minute, Now, dtpOffTimer2.Value)
        Else
            CountDown = DateDiff(DateInterval.Minute, Now, dtpOffTimer1.Value)
        End If

        Return CountDown

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        lblCountDown.Text = GetCountDown()

    End Sub

    Private Sub tmrCountDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCountDown.Tick
        ' Comparing this saved value with the new count makes each warning fire once rather than
        ' on every tick below its limit.
        Dim LastCount As Integer = Val(lblCountDown.Text)
        lblCountDown.Text = GetCountDown()
        ' Each warning fires on the first tick whose count reaches that value, and shutdown starts there
        ' too, so a late tick that skips a minute misses none. Ticks come every 60000 ms.
        If LastCount > 60 And Val(lblCountDown.Text) <= 60 Then
            System.Media.SystemSounds.Asterisk.Play()
            NotifyIcon.BalloonTipText = "あと60分で計画停電の予定時間です"
            NotifyIcon.ShowBalloonTip(5000)
        End If

        If LastCount > 10 And Val(lblCountDown.Text) <= 10 Then
            System.Media.SystemSounds.Asterisk.Play()
            NotifyIcon.BalloonTipText = "あと10分で計画停電の予定時間です" & vbNewLine & "5分後にシャットダウンします、編集中のファイルを保存するなど、シャットダウンの準備をしてください"
            NotifyIcon.ShowBalloonTip(5000)
        End If

        If LastCount > 6 And Val(lblCountDown.Text) <= 6 Then
            System.Media.SystemSounds.Asterisk.Play()
            NotifyIcon.BalloonTipText = "1分後にシャットダウンします"
            NotifyIcon.ShowBalloonTip(5000)

        End If

        If Val(lblCountDown.Text) <= 5 Then
            lblStatus.Text = "Windowsをシャットダウンします"
            ' Ticking stops first so later ticks do not start shutdown.exe again.
            tmrCountDown.Enabled = False
            Process.Start("shutdown.exe", "-s")

        End If

    End Sub
End Class
