' Declares part of a Windows Forms form holding three CALRODORTime fields per day for Thursday
' through Sunday, two public arrays and a component container; the constructor runs
' InitializeComponent, and Dispose releases the container before the base form.
Namespace DailyAlarmClock
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CALRODOR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' An upper bound of 10 gives eleven elements, indices 0 through 10.
    ''' </summary>
    Public strm(10) As Long
    Public SoundFiles(0) As String
    ''' <summary>
    ''' WithEvents lets methods handle these fields' events through Handles clauses.
    ''' </summary>
    Friend WithEvents ThursTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents ThursTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents ThursNewTime As DailyAlarmClock.CALRODORTime
    Friend WithEvents FriTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents FriTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents FriNewTime As DailyAlarmClock.CALRODORTime
    Friend WithEvents SatTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents SatTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents SatNewTime As DailyAlarmClock.CALRODORTime
    Friend WithEvents SunTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents SunTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents SunNewTime As DailyAlarmClock.CALRODORTime
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not during finalization, and only
        ' if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
