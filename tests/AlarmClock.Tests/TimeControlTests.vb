''' <summary>
''' The time control: typing, keys, the small scroll bar and A/P, and its parsing and clamping.
''' </summary>
Public Class TimeControlTests
    <Fact>
    Public Sub KeysTheScrollBarAndAOrPSetATime()
        Dim clock = Started()
        clock.TabControl1.SelectedIndex = 0
        Dim time = clock.MonTime1
        time.Time = "07:00:00 AM"

        ' The Up press below yields hour 10, so losing focus leaves this typed text as hour 9.
        time.HourText.Text = "9a"
        Raise(time.HourText, "OnLostFocus", EventArgs.Empty)
        Press(time.HourText, Keys.Up)
        Press(time.MinuteText, Keys.Down)
        Press(time.MinuteText, Keys.Up)
        time.SecondText.Focus()
        ' With the second box focused, these scroll-bar moves end at one second, as the assert
        ' below shows.
        time.VScrollBar1.Value = 49
        time.VScrollBar1.Value = 49
        time.VScrollBar1.Value = 51
        ' P switches the half-day to PM.
        Press(time.AMPMlist, Keys.P)
        clock.MonAlarmCheck1.Checked = True

        Assert.Equal("10:01:01 PM", time.Time)
        Assert.Equal({10, 1, 1}, {time.Hours, time.Minutes, time.Seconds})
    End Sub

    <Fact>
    Public Sub TimeIsPaddedParsedAndClamped()
        Dim time = Started().MonTime1

        time.Time = "7:5:3 PM"
        Assert.Equal("07:05:03 PM", time.Time)
        ' Hours above 12 clamp to 12, minutes above 59 clamp to 59, and "pm" becomes "PM".
        time.Hours = 15
        time.Minutes = 75
        time.AMPM = "pm"
        Assert.Equal("12:59:03 PM", time.Time)
        ' Up at hour 12 leaves it at 12, while Up on seconds adds one.
        Press(time.HourText, Keys.Up)
        Press(time.SecondText, Keys.Up)
        Assert.Equal("12:59:04 PM", time.Time)
        time.Hours = 0
        ' Hour 0 moved Down gives 1, and an empty hour moved Down gives 12.
        Press(time.HourText, Keys.Down)
        Assert.Equal(1, time.Hours)
        time.HourText.Text = ""
        Press(time.HourText, Keys.Down)
        Assert.Equal(12, time.Hours)
        Press(time.AMPMlist, Keys.Down)
        Assert.Equal("AM", time.AMPM)

        ' A time without a seconds part throws rather than defaulting.
        Assert.Throws(Of IndexOutOfRangeException)(Sub() time.Time = "07:00")
    End Sub
End Class
