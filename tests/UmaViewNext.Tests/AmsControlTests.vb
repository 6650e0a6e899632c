Imports System.Drawing
Imports System.Windows.Forms
Imports AMSControl

''' <summary>
''' ucMonthCalendar as the schedule screen (frmSDL0010) uses it: meeting days marked, the day
''' code of a date, and the events by which a click, a double click or an arrow key moves the
''' current day. The owner's handler is written as frmSDL0010's: it puts NextDays into NowDays of
''' every calendar. Needs a display (xvfb-run -a).
''' </summary>
Public Class AmsControlTests

    ''' <summary>The calendar driven as the mouse and the keyboard would.</summary>
    Private Class TestCalendar
        Inherits ucMonthCalendar

        Public Sub New(VstrYearMonth As String)
            Me.Size = New Size(245, 135)
            Me.YearMonth = VstrYearMonth
            Me.NowDays = New Date(0)
        End Sub

        Private Function MfnArgs(dtmDay As Date, intClicks As Integer) As MouseEventArgs
            Dim rct As Rectangle = MfnDayRect(dtmDay)
            Return New MouseEventArgs(MouseButtons.Left, intClicks, rct.X + rct.Width \ 2, rct.Y + rct.Height \ 2, 0)
        End Function

        Public Sub ClickDay(dtmDay As Date)
            OnMouseDown(MfnArgs(dtmDay, 1))
            OnMouseUp(MfnArgs(dtmDay, 1))
        End Sub

        Public Sub DoubleClickDay(dtmDay As Date)
            ClickDay(dtmDay)
            OnMouseDown(MfnArgs(dtmDay, 2))
            OnMouseDoubleClick(MfnArgs(dtmDay, 2))
            OnMouseUp(MfnArgs(dtmDay, 1))
        End Sub

        ''' <summary>Colour of a day cell as painted (a pixel inside its border).</summary>
        Public Function DayColor(dtmDay As Date) As Integer
            Using bmp As New Bitmap(Width, Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    OnPaint(New PaintEventArgs(g, ClientRectangle))
                End Using
                Dim rct As Rectangle = MfnDayRect(dtmDay)
                Return bmp.GetPixel(rct.X + 2, rct.Y + 2).ToArgb
            End Using
        End Function
    End Class

    Private ReadOnly MlstLog As New List(Of String)
    Private ReadOnly MlstCal As New List(Of TestCalendar)

    ''' <summary>Calendars of the given months, with frmSDL0010's handling of the four events.</summary>
    Private Function MfnCalendars(ParamArray VstrYearMonth() As String) As List(Of TestCalendar)
        For Each strYm As String In VstrYearMonth
            Dim uc As New TestCalendar(strYm)
            AddHandler uc.ucMonthCalendar_DayChange, Sub(s, e) MsbOwner("Change", s)
            AddHandler uc.ucMonthCalendar_DayEnter, Sub(s, e) MsbOwner("Enter", s)
            AddHandler uc.ucMonthCalendar_DayLeave, Sub(s, e) MsbOwner("Leave", s)
            AddHandler uc.ucMonthCalendar_DayDoubleClick, Sub(s, e) MlstLog.Add("DoubleClick " & CType(s, ucMonthCalendar).YearMonth & " " & CType(s, ucMonthCalendar).NowDays.ToString("yyyy-MM-dd"))
            MlstCal.Add(uc)
        Next
        Return MlstCal
    End Function

    Private Sub MsbOwner(strEvent As String, sender As Object)
        Dim uc As ucMonthCalendar = CType(sender, ucMonthCalendar)
        MlstLog.Add(strEvent & " " & uc.YearMonth & " " & uc.NextDays.ToString("yyyy-MM-dd"))
        For Each c As ucMonthCalendar In MlstCal
            c.NowDays = uc.NextDays
        Next
    End Sub

    <Fact>
    Public Sub MarksTheMeetingDaysOfItsMonthAndTheCurrentDay()
        Dim uc As New TestCalendar("202403")
        uc.SetDays = {#3/2/2024#, #3/3/2024#, #4/6/2024#}

        Assert.Equal(Color.Green.ToArgb, uc.DayColor(#3/2/2024#))
        Assert.Equal(Color.Green.ToArgb, uc.DayColor(#3/3/2024#))
        Assert.Equal(Color.White.ToArgb, uc.DayColor(#3/6/2024#))   ' 4/6 belongs to April

        uc.NowDays = #3/3/2024#
        Assert.Equal(Color.Red.ToArgb, uc.DayColor(#3/3/2024#))
    End Sub

    <Fact>
    Public Sub NowYoubiCDIsTheDayCodeOfTheAssignedMeetingDay()
        Dim uc As New TestCalendar("202403")
        uc.SetDays = {#3/2/2024#, #3/3/2024#, #3/20/2024#}
        uc.SetYoubiCD = {"1", "2", "3"}

        uc.NowYoubiCD = #3/3/2024#
        Assert.Equal("2", uc.NowYoubiCD)
        uc.NowYoubiCD = #3/20/2024#
        Assert.Equal("3", uc.NowYoubiCD)
        uc.NowYoubiCD = #3/4/2024#
        Assert.Equal("", uc.NowYoubiCD)
    End Sub

    <Fact>
    Public Sub ClickSelectsADayAndDoubleClickFollows()
        Dim uc As TestCalendar = MfnCalendars("202403")(0)
        uc.NowDays = #3/1/2024#

        uc.ClickDay(#3/15/2024#)
        Assert.Equal({"Change 202403 2024-03-15"}, MlstLog.ToArray)
        Assert.Equal(#3/15/2024#, uc.NowDays)

        MlstLog.Clear()
        uc.DoubleClickDay(#3/15/2024#)
        Assert.Equal({"DoubleClick 202403 2024-03-15"}, MlstLog.ToArray)
    End Sub

    <Fact>
    Public Sub RefreshHandsOnTheDayTheOwnerMovedTo()
        ' frmSDL0010's arrow keys (its KeyDown) set NowDays of every calendar and refresh them.
        Dim lst = MfnCalendars("202403", "202404")
        For Each uc In lst : uc.NowDays = #4/1/2024# : uc.Refresh() : Next
        Assert.Equal({"Change 202404 2024-04-01"}, MlstLog.ToArray)

        MlstLog.Clear()
        For Each uc In lst : uc.Refresh() : Next
        Assert.Empty(MlstLog)
    End Sub

End Class
