' Provides a 12-hour time entry built from hour, minute and second text boxes, an AM/PM list, and
' a vertical scroll bar used as a spinner. Every text write passes through Text_TextChanged, which
' strips non-digits and clamps hours to 1–12 and minutes and seconds to at most 59. Key presses,
' scrolling and property setters therefore all end up clamped there. The AM/PM choice is held in
' LastSelected rather than in the list, whose highlight is cleared on load, on losing focus and on
' every paint. The Time property joins and splits the parts as "hh:mm:ss AM" through the Hours,
' Minutes, Seconds and AMPM properties.
Namespace DailyAlarmClock
Public Class CALRODORTime

    ''' <summary>
    ''' Selects the whole entry on click so that typing replaces the value; sender is late-bound, so
    ''' this assumes each handled control exposes text-box selection members.
    ''' </summary>
    Private Sub Box_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinuteText.Click, SecondText.Click, HourText.Click
        sender.SelectionStart = 0
        sender.SelectionLength = sender.TextLength
    End Sub

    ''' <summary>
    ''' Up and Down step the hour without wrapping: Up stops at 12 and Down stops at 1, and an empty
    ''' box starts at 01 going up or 12 going down.
    ''' </summary>
    Private Sub HourText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HourText.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Up Then
            ' This will increment the value by one.
            If HourText.Text = "" Then
                HourText.Text = "01"
            Else
                If HourText.Text < 12 Then
                    ' The text is converted to a number for the sum, so "05" plus one is written
                    ' back as "6"; the leading zero returns only when Box_LostFocus runs.
                    HourText.Text = HourText.Text + 1
                End If
            End If
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            ' This will decrement the value by one.
            If HourText.Text = "" Then
                HourText.Text = 12
            Else
                If HourText.Text > 1 Then
                    HourText.Text = HourText.Text - 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same stepping as the hour box but over 0 to 59; Down on an empty box starts at 59.
    ''' </summary>
    Private Sub minuteText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MinuteText.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Up Then
            ' This will increment the value by one.
            If MinuteText.Text = "" Then
                MinuteText.Text = "01"
            Else
                If MinuteText.Text < 59 Then
                    MinuteText.Text = MinuteText.Text + 1
                End If
            End If
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            ' This will decrement the value by one.
            If MinuteText.Text = "" Then
                MinuteText.Text = 59
            Else
                If MinuteText.Text > 0 Then
                    MinuteText.Text = MinuteText.Text - 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same 0 to 59 stepping as the minute box.
    ''' </summary>
    Private Sub secondText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SecondText.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Up Then
            ' This will increment the value by one.
            If SecondText.Text = "" Then
                SecondText.Text = "01"
            Else
                If SecondText.Text < 59 Then
                    SecondText.Text = SecondText.Text + 1
                End If
            End If
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            ' This will decrement the value by one.
            If SecondText.Text = "" Then
                SecondText.Text = 59
            Else
                If SecondText.Text > 0 Then
                    SecondText.Text = SecondText.Text - 1
                End If
            End If
        End If
    End Sub
    Private Sub Box_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinuteText.LostFocus, SecondText.LostFocus, HourText.LostFocus
        ' Pads a single digit with a leading zero when leaving the box, so "7" becomes "07"; an
        ' empty box becomes "0", which Text_TextChanged then raises to "01" in the hour box.
        If sender.TextLength < 2 Then sender.Text = "0" & sender.Text
    End Sub
    ''' <summary>
    ''' Read from LastSelected, not from the list, because the list selection is cleared whenever it
    ''' is not being edited.
    ''' </summary>
    Public Property AMPM() As String
        Get
            If LastSelected = 0 Then
                Return "AM"
            Else
                Return "PM"
            End If
        End Get
        Set(ByVal value As String)
            ' The match is exact and case-sensitive, so any other value, including "am", sets PM.
            If value = "AM" Then
                LastSelected = 0
            Else
                LastSelected = 1
            End If
            AMPMlist.ClearSelected()
            AMPMlist.SelectedIndex = LastSelected
        End Set
    End Property
    Public Property Hours() As Int32
        Get
            ' An empty box reads as 0; otherwise the text is converted to Int32 on return.
            If HourText.Text = "" Or HourText.Text = "False" Then Return 0
            Return HourText.Text
        End Get
        Set(ByVal value As Int32)
            ' Pads to two digits, so 7 is written as "07"; the write goes through
            ' Text_TextChanged, so 0 becomes "01" and 75 becomes "12".
            Dim tempText As String = value
            If tempText.Length < 2 Then
                tempText = "0" & value
            End If
            HourText.Text = tempText
        End Set
    End Property
    Public Property Minutes() As Int32
        Get
            If MinuteText.Text = "" Or MinuteText.Text = "False" Then Return 0
            Return MinuteText.Text
        End Get
        Set(ByVal value As Int32)
            ' Same padding as Hours; a value of 75 is clamped to "59" by Text_TextChanged.
            Dim tempText As String = value
            If tempText.Length < 2 Then
                tempText = "0" & value
            End If
            MinuteText.Text = tempText
        End Set
    End Property
    Public Property Seconds() As Int32
        Get
            If SecondText.Text = "" Or SecondText.Text = "False" Then Return 0
            Return SecondText.Text
        End Get
        Set(ByVal value As Int32)
            Dim tempText As String = value
            If tempText.Length < 2 Then
                tempText = "0" & value
            End If
            SecondText.Text = tempText
        End Set
    End Property
    Public Property Time() As String
        Get
            ' Each part is read back as Int32 and re-padded, so a box showing "7" still yields
            ' "07:05:09 PM".
            Dim tmpHour As String = Hours
            Dim tmpMin As String = Minutes
            Dim tmpSec As String = Seconds
            If tmpHour.Length < 2 Then tmpHour = "0" & tmpHour
            If tmpMin.Length < 2 Then tmpMin = "0" & tmpMin
            If tmpSec.Length < 2 Then tmpSec = "0" & tmpSec
            Return tmpHour & ":" & tmpMin & ":" & tmpSec & " " & AMPM
        End Get
        Set(ByVal value As String)
            ' Expects "h:m:s AM" form: "7:05:09 PM" splits into "7", "05" and "09 PM", and the
            ' last piece splits on the space into seconds and the marker; input with fewer parts
            ' raises an index error.
            Dim tmpHour() As String = value.Split(":")
            Hours = tmpHour(0).Trim
            Minutes = tmpHour(1).Trim
            Dim tmpSecs() As String = tmpHour(2).Split(" ")
            Seconds = tmpSecs(0).Trim
            AMPM = tmpSecs(1).Trim
            ' Clears the highlight that the AMPM setter just made, leaving the choice held in
            ' LastSelected.
            AMPMlist.ClearSelected()
        End Set
    End Property
    ''' <summary>
    ''' 0 means AM and 1 means PM; toggles compute 1 minus the current value.
    ''' </summary>
    Private LastSelected As Int32 = 0
    ''' <summary>
    ''' Runs after every text write to the three boxes, including the write this handler makes
    ''' itself.
    ''' </summary>
    Private Sub Text_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinuteText.TextChanged, HourText.TextChanged, SecondText.TextChanged
        Dim numbers As String = ""
        For i As Int32 = 0 To sender.text.length - 1
            ' Keeps only the characters 0 to 9, in order, so "1a2" becomes "12".
            If sender.Text.Chars(i) = "0" Or sender.Text.Chars(i) = "1" Or sender.Text.Chars(i) = "2" Or sender.Text.Chars(i) = "3" Or sender.Text.Chars(i) = "4" Or sender.Text.Chars(i) = "5" Or sender.Text.Chars(i) = "6" Or sender.Text.Chars(i) = "7" Or sender.Text.Chars(i) = "8" Or sender.Text.Chars(i) = "9" Then numbers = numbers & sender.Text.Chars(i)
        Next
        If numbers <> "" Then
            ' Tells the hour box from the others by comparing hash codes, then clamps as a number:
            ' hours to 1 to 12 ("00" becomes "01", "75" becomes "12") and minutes or seconds to at
            ' most 59.
            If sender.GetHashCode = HourText.GetHashCode Then
                'This is the hours Text box
                If numbers > 12 Then numbers = 12
                If numbers < 1 Then numbers = "01"
            Else
                If numbers > 59 Then numbers = 59
                If numbers < 0 Then numbers = "01"
            End If
        End If
        ' Writes back only when something changed; the write raises this handler again, and the
        ' second pass finds the text already clean, which ends the recursion.
        If numbers <> sender.text Then
            sender.text = numbers
        End If
    End Sub

    ''' <summary>
    ''' The scroll bar acts as a spinner around a rest value of 50: above 50 means one step down,
    ''' below 50 means one step up, and the bar is put back to 50 afterwards.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' The reset at the end raises this event again with 50, which returns here without
        ' stepping.
        If VScrollBar1.Value = 50 Then
            Exit Sub
        End If
        If 50 < VScrollBar1.Value Then
            'VScrollBar is moving down. decrement the value by 1.
            If HourText.Focused Then
                'The Hour box is focused, decrement that box
                If HourText.Text = "" Then
                    HourText.Text = 0
                End If
                ' The hour stops at 1; an empty box first becomes 0, which Text_TextChanged lifts
                ' to 01.
                If HourText.Text > 1 Then
                    HourText.Text = HourText.Text - 1
                End If
                'if there it less than two digits then add a 0.......
                If HourText.TextLength < 2 Then HourText.Text = "0" & HourText.Text
            ElseIf MinuteText.Focused Then
                'The Minute box is focused, decrement that box
                If MinuteText.Text = "" Then
                    MinuteText.Text = 0
                End If
                If MinuteText.Text > 0 Then
                    MinuteText.Text = MinuteText.Text - 1
                End If
                'if there it less than two digits then add a 0.......
                If MinuteText.TextLength < 2 Then MinuteText.Text = "0" & MinuteText.Text
            ElseIf SecondText.Focused Then
                'The Second box is focused, decrement that box
                If SecondText.Text = "" Then
                    SecondText.Text = 0
                End If
                If SecondText.Text > 0 Then
                    SecondText.Text = SecondText.Text - 1
                End If
                'if there it less than two digits then add a 0.......
                If SecondText.TextLength < 2 Then SecondText.Text = "0" & SecondText.Text
            ElseIf AMPMlist.Focused Then
                ' Flips between AM and PM when the list has focus.
                LastSelected = 1 - LastSelected
                AMPMlist.SelectedIndex = LastSelected
            End If
        Else
            'The Scroll Bar was moved up. Increment the value by 1.
            If HourText.Focused Then
                'The Hour box is focused, increment that box
                If HourText.Text = "" Then
                    HourText.Text = "01"
                ElseIf HourText.Text < 12 Then
                    HourText.Text = HourText.Text + 1
                End If
                'if there it less than two digits then add a 0.......
                If HourText.TextLength < 2 Then HourText.Text = "0" & HourText.Text
            ElseIf MinuteText.Focused Then
                'The Minute box is focused, increment that box
                If MinuteText.Text = "" Then
                    ' An empty box becomes 0 and then steps to 1, padded to "01".
                    MinuteText.Text = 0
                End If
                If MinuteText.Text < 59 Then
                    MinuteText.Text = MinuteText.Text + 1
                End If
                'if there it less than two digits then add a 0.......
                If MinuteText.TextLength < 2 Then MinuteText.Text = "0" & MinuteText.Text
            ElseIf SecondText.Focused Then
                'The Second box is focused, increment that box
                If SecondText.Text = "" Then
                    SecondText.Text = 0
                End If
                If SecondText.Text < 59 Then
                    SecondText.Text = SecondText.Text + 1
                End If
                'if there it less than two digits then add a 0.......
                If SecondText.TextLength < 2 Then SecondText.Text = "0" & SecondText.Text
            ElseIf AMPMlist.Focused Then
                LastSelected = 1 - LastSelected
                AMPMlist.SelectedIndex = LastSelected
            End If
        End If
        VScrollBar1.Value = 50
    End Sub
    ''' <summary>
    ''' A and P pick AM or PM directly; arrow keys toggle, and the key is marked handled and
    ''' suppressed so the list does not act on it as well.
    ''' </summary>
    Private Sub AMPMlist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AMPMlist.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.A Then
            AMPMlist.SelectedIndex = 0
            LastSelected = 0
        ElseIf e.KeyCode = System.Windows.Forms.Keys.P Then
            AMPMlist.SelectedIndex = 1
            LastSelected = 1
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Or e.KeyCode = System.Windows.Forms.Keys.Down Or e.KeyCode = System.Windows.Forms.Keys.Left Or e.KeyCode = System.Windows.Forms.Keys.Right Then
            LastSelected = 1 - LastSelected
            AMPMlist.SelectedIndex = LastSelected
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub CALRODORTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts the spinner at its rest value and shows no AM/PM highlight.
        VScrollBar1.Value = 50
        AMPMlist.ClearSelected()
    End Sub

    ''' <summary>
    ''' Only the highlight is dropped; LastSelected keeps the chosen value.
    ''' </summary>
    Private Sub AMPMlist_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AMPMlist.LostFocus
        AMPMlist.ClearSelected()
    End Sub

    Private Sub AMPMlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AMPMlist.SelectedIndexChanged

    End Sub

    Private Sub CALRODORTime_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Re-applies LastSelected to the list and then clears the highlight on every repaint,
        ' keeping the list in step with LastSelected.
        AMPMlist.SelectedIndex = LastSelected
        AMPMlist.ClearSelected()
    End Sub
End Class
End Namespace
