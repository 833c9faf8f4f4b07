''' <summary>
''' Tests for frmMain that drive the form by showing it, setting its controls and calling its
''' private handlers through reflection, then checking its labels, tray icon text and countdown
''' timer state. TickAt sets up one countdown tick: it selects a slot, marks the last shown count
''' and moves timer 1 to the wanted distance before firing the tick handler. The cases cover
''' start-up, slot choice, the stop at ten minutes or less, the warnings and the start of shutdown.
''' </summary>
Public Class FrmMainTests

    Private Shared Sub Run(form As frmMain, name As String, ParamArray args() As Object)
        ' Looks up a non-public instance method by name and invokes it on the form with the given
        ' arguments.
        GetType(frmMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Sub

    ' A running countdown whose minute tick, after one that showed lastCount, comes a little more
    ' than the given minutes before timer 1.
    Private Shared Sub TickAt(form As frmMain, lastCount As Integer, minutes As Integer)
        form.Show()
        form.cmbGroup.SelectedIndex = 0
        form.tmrCountDown.Enabled = True
        form.lblCountDown.Text = CStr(lastCount)
        ' The extra 30 seconds puts timer 1 just past the whole minutes, so with minutes 5 the
        ' target is 5 minutes 30 seconds away.
        form.dtpOffTimer1.Value = Now.AddMinutes(minutes).AddSeconds(30)
        ' The form is passed as sender, matching the event handler's signature.
        Run(form, "tmrCountDown_Tick", form, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub StartLoadsTrayIconAndOffersSevenSlots()
        Using form As New frmMain()
            form.Show()
            Assert.Equal("計画停電オフタイマー", form.NotifyIcon.Text)
            Assert.Equal("計画停電オフタイマーからのお知らせ", form.NotifyIcon.BalloonTipTitle)
            Assert.Equal(7, form.cmbGroup.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PickingASlotCountsDownToItsNextOccurrence()
        Using form As New frmMain()
            form.Show()
            Dim slot As Date = Date.Today.AddHours(18).AddMinutes(20)
            ' If 18:20 has already passed today, the next occurrence is tomorrow's.
            If slot < Now Then slot = slot.AddDays(1)
            Dim most As Long = DateDiff(DateInterval.Minute, Now, slot)
            form.cmbGroup.SelectedIndex = 4
            Assert.Equal(slot, form.dtpOffTimer1.Value)
            ' One minute of slack allows for the clock passing a minute boundary between computing
            ' most and the form's own count.
            Assert.InRange(CLng(form.lblCountDown.Text), most - 1, most)
            Assert.False(form.dtpOffTimer2.Visible)
            ' Running the test close to 18:20 leaves too few minutes, so these checks are skipped.
            If most > 11 Then
                Assert.True(form.tmrCountDown.Enabled)
                Assert.Equal("計画停電予定時間まであと", form.lblStatus.Text)
            End If

            ' With 10 minutes or fewer left, the countdown stops.
            form.dtpOffTimer1.Value = Now.AddMinutes(8)
            Run(form, "ChangeTimer")
            Assert.False(form.tmrCountDown.Enabled)
            Assert.Equal("カウント停止中", form.lblStatus.Text)
        End Using
    End Sub

    ' A late tick can skip from 6 straight to 4.
    <Theory>
    <InlineData(6, 5)>
    <InlineData(6, 4)>
    Public Sub TickAtFiveMinutesStopsTheTimerAndStartsShutdown(lastCount As Integer, minutes As Integer)
        Using form As New frmMain()
            TickAt(form, lastCount, minutes)
            Assert.Equal(CStr(minutes), form.lblCountDown.Text)
            Assert.Equal("Windowsをシャットダウンします", form.lblStatus.Text)
            Assert.False(form.tmrCountDown.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Each last count sits just above a threshold, so the tick crosses it; 61 to 59 shows a late
    ''' tick still gives the 60-minute warning.
    ''' </summary>
    <Theory>
    <InlineData(61, 60, "あと60分で")>
    <InlineData(61, 59, "あと60分で")>
    <InlineData(11, 10, "あと10分で")>
    <InlineData(7, 6, "1分後に")>
    Public Sub TickWarnsAtSixtyTenAndSixMinutes(lastCount As Integer, minutes As Integer, warning As String)
        Using form As New frmMain()
            TickAt(form, lastCount, minutes)
            Assert.Equal(CStr(minutes), form.lblCountDown.Text)
            Assert.StartsWith(warning, form.NotifyIcon.BalloonTipText)
            Assert.True(form.tmrCountDown.Enabled)
        End Using
    End Sub

End Class
