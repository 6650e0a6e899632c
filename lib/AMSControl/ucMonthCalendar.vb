Imports System.Globalization

Namespace AMSControl

    ''' <summary>
    ''' One month of days (frmSDL0010 shows twelve of them): a title row "yyyy年M月", a row of
    ''' weekday headers and the day cells. The meeting days (SetDays) of this month are drawn in
    ''' MarkColor/MarkFontColor, the current day (NowDays) in NowDateColor/NowDateFontColor.
    '''
    ''' The current day is the owner's: when the user picks a day the calendar puts it in NextDays
    ''' and raises an event; the owner's handler sets NowDays (on all twelve calendars).
    ''' - click on a day of the focused calendar: ucMonthCalendar_DayChange
    ''' - the calendar gets the focus (a click on one of its days, or Select() while NowDays lies in
    '''   this month): ucMonthCalendar_DayEnter, NextDays = that day
    ''' - an arrow key: the owner's KeyDown (KeyPreview) sets NowDays and calls Refresh; the calendar
    '''   whose month holds the new day hands it on as DayChange. DayLeave is not raised.
    ''' - double click on a day: ucMonthCalendar_DayDoubleClick (after the first click's DayChange)
    ''' </summary>
    Public Class ucMonthCalendar
        Inherits UserControl

        Public Event ucMonthCalendar_DayChange(ByVal sender As Object, ByVal e As EventArgs)
        Public Event ucMonthCalendar_DayEnter(ByVal sender As Object, ByVal e As EventArgs)
        Public Event ucMonthCalendar_DayLeave(ByVal sender As Object, ByVal e As EventArgs)
        Public Event ucMonthCalendar_DayDoubleClick(ByVal sender As Object, ByVal e As EventArgs)

        Private Shared ReadOnly MstrYoubi() As String = {"日", "月", "火", "水", "木", "金", "土"}
        Private Const ROWS As Integer = 8     ' title, weekday headers, six weeks
        Private Const COLS As Integer = 7

        Private MstrYearMonth As String = ""
        Private MdtmFirst As Date = Date.MinValue   ' first day of YearMonth; MinValue = none
        Private MintWeekOfTop As Integer = 1
        Private MdtmNowDays As Date
        Private MdtmNextDays As Date
        Private MdtmSetDays() As Date
        Private MstrSetYoubiCD() As String
        Private MdtmYoubiDay As Date
        Private MdtmClickDay As Date = Date.MinValue ' day under the mouse while a click is handled
        Private MblnClickTaken As Boolean

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Me.BackColor = Color.White
        End Sub

        ''' <summary>The month shown, "yyyyMM".</summary>
        Public Property YearMonth As String
            Get
                Return MstrYearMonth
            End Get
            Set(ByVal value As String)
                MstrYearMonth = If(value, "")
                If Not Date.TryParseExact(MstrYearMonth & "01", "yyyyMMdd", CultureInfo.InvariantCulture,
                                          DateTimeStyles.None, MdtmFirst) Then
                    MdtmFirst = Date.MinValue
                End If
                Invalidate()
            End Set
        End Property

        ''' <summary>Weekday of the first column: 1 Sunday … 7 Saturday (as Weekday()).</summary>
        Public Property WeekOfTop As Integer
            Get
                Return MintWeekOfTop
            End Get
            Set(ByVal value As Integer)
                MintWeekOfTop = If(value >= 1 AndAlso value <= 7, value, 1)
                Invalidate()
            End Set
        End Property

        Public Property MarkColor As Color = Color.Green
        Public Property MarkFontColor As Color = Color.White
        Public Property NowDateColor As Color = Color.Red
        Public Property NowDateFontColor As Color = Color.White

        ''' <summary>The current day; New Date(0) means none.</summary>
        Public Property NowDays As Date
            Get
                Return MdtmNowDays
            End Get
            Set(ByVal value As Date)
                MdtmNowDays = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The day the user moves to, read by the handlers of the Day* events.</summary>
        Public ReadOnly Property NextDays As Date
            Get
                Return MdtmNextDays
            End Get
        End Property

        ''' <summary>The meeting days; those of this month are marked.</summary>
        Public Property SetDays As Date()
            Get
                Return MdtmSetDays
            End Get
            Set(ByVal value As Date())
                MdtmSetDays = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Day codes (曜日コード) parallel to SetDays.</summary>
        Public Property SetYoubiCD As String()
            Get
                Return MstrSetYoubiCD
            End Get
            Set(ByVal value As String())
                MstrSetYoubiCD = value
            End Set
        End Property

        ''' <summary>
        ''' Assigned a date, read back as the day code String of that date from SetDays/SetYoubiCD
        ''' ("" when it is no meeting day). Object, so that the assigned Date stays a Date.
        ''' </summary>
        Public Property NowYoubiCD As Object
            Get
                If MdtmSetDays Is Nothing OrElse MstrSetYoubiCD Is Nothing Then Return ""
                For i As Integer = 0 To Math.Min(MdtmSetDays.Length, MstrSetYoubiCD.Length) - 1
                    If MdtmSetDays(i).Date = MdtmYoubiDay.Date Then Return If(MstrSetYoubiCD(i), "")
                Next
                Return ""
            End Get
            Set(ByVal value As Object)
                MdtmYoubiDay = CDate(value)
            End Set
        End Property

        '----- layout -----

        Private Function MfnCellRect(ByVal intRow As Integer, ByVal intCol As Integer) As Rectangle
            Dim w As Integer = ClientSize.Width
            Dim h As Integer = ClientSize.Height
            Dim x As Integer = intCol * w \ COLS
            Dim y As Integer = intRow * h \ ROWS
            Return New Rectangle(x, y, (intCol + 1) * w \ COLS - x, (intRow + 1) * h \ ROWS - y)
        End Function

        ''' <summary>Column of the first day of the month.</summary>
        Private Function MfnOffset() As Integer
            Return (CInt(MdtmFirst.DayOfWeek) + 1 - MintWeekOfTop + COLS) Mod COLS
        End Function

        Private Function MfnInMonth(ByVal dtm As Date) As Boolean
            Return MdtmFirst <> Date.MinValue AndAlso dtm.Year = MdtmFirst.Year AndAlso dtm.Month = MdtmFirst.Month
        End Function

        ''' <summary>The cell of a day of this month (Rectangle.Empty for other days).</summary>
        Protected Function MfnDayRect(ByVal dtmDay As Date) As Rectangle
            If Not MfnInMonth(dtmDay) Then Return Rectangle.Empty
            Dim idx As Integer = MfnOffset() + dtmDay.Day - 1
            Return MfnCellRect(2 + idx \ COLS, idx Mod COLS)
        End Function

        ''' <summary>The day under a point, or Date.MinValue.</summary>
        Private Function MfnHitDay(ByVal pt As Point) As Date
            If MdtmFirst = Date.MinValue Then Return Date.MinValue
            For intDay As Integer = 1 To Date.DaysInMonth(MdtmFirst.Year, MdtmFirst.Month)
                Dim dtm As Date = MdtmFirst.AddDays(intDay - 1)
                If MfnDayRect(dtm).Contains(pt) Then Return dtm
            Next
            Return Date.MinValue
        End Function

        Private Function MfnIsMark(ByVal dtm As Date) As Boolean
            If MdtmSetDays Is Nothing Then Return False
            For Each d As Date In MdtmSetDays
                If d.Date = dtm Then Return True
            Next
            Return False
        End Function

        Private Shared Function MfnYoubiColor(ByVal intYoubi As Integer, ByVal clrDefault As Color) As Color
            If intYoubi = 0 Then Return Color.Red
            If intYoubi = 6 Then Return Color.Blue
            Return clrDefault
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If MdtmFirst = Date.MinValue Then Return
            Dim g As Graphics = e.Graphics
            Using sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center

                Dim rctTitle As New Rectangle(0, 0, ClientSize.Width, MfnCellRect(1, 0).Top)
                Using br As New SolidBrush(ForeColor)
                    g.DrawString(MdtmFirst.ToString("yyyy年M月", CultureInfo.InvariantCulture), Font, br, rctTitle, sf)
                End Using

                For intCol As Integer = 0 To COLS - 1
                    Dim intYoubi As Integer = (MintWeekOfTop - 1 + intCol) Mod COLS
                    Dim rct As Rectangle = MfnCellRect(1, intCol)
                    g.FillRectangle(SystemBrushes.Control, rct)
                    Using br As New SolidBrush(MfnYoubiColor(intYoubi, ForeColor))
                        g.DrawString(MstrYoubi(intYoubi), Font, br, rct, sf)
                    End Using
                Next

                For intDay As Integer = 1 To Date.DaysInMonth(MdtmFirst.Year, MdtmFirst.Month)
                    Dim dtm As Date = MdtmFirst.AddDays(intDay - 1)
                    Dim rct As Rectangle = MfnDayRect(dtm)
                    Dim clrBack As Color = BackColor
                    Dim clrFore As Color = MfnYoubiColor(CInt(dtm.DayOfWeek), ForeColor)
                    If dtm = MdtmNowDays.Date Then
                        clrBack = NowDateColor
                        clrFore = NowDateFontColor
                    ElseIf MfnIsMark(dtm) Then
                        clrBack = MarkColor
                        clrFore = MarkFontColor
                    End If
                    Using br As New SolidBrush(clrBack)
                        g.FillRectangle(br, rct)
                    End Using
                    g.DrawRectangle(Pens.LightGray, rct.X, rct.Y, rct.Width - 1, rct.Height - 1)
                    Using br As New SolidBrush(clrFore)
                        g.DrawString(intDay.ToString, Font, br, rct, sf)
                    End Using
                Next
            End Using
        End Sub

        '----- moving the day -----

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MdtmClickDay = If(e.Button = MouseButtons.Left, MfnHitDay(e.Location), Date.MinValue)
            MblnClickTaken = False
            If MdtmClickDay <> Date.MinValue AndAlso Not Focused AndAlso CanFocus Then Focus() ' → OnEnter
            MyBase.OnMouseDown(e)
            If MdtmClickDay <> Date.MinValue AndAlso Not MblnClickTaken AndAlso MdtmClickDay <> MdtmNowDays.Date Then
                MdtmNextDays = MdtmClickDay
                RaiseEvent ucMonthCalendar_DayChange(Me, EventArgs.Empty)
            End If
            MdtmClickDay = Date.MinValue
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            Dim dtmDay As Date = MdtmClickDay
            If dtmDay = Date.MinValue AndAlso MfnInMonth(MdtmNowDays) Then dtmDay = MdtmNowDays.Date
            If dtmDay = Date.MinValue Then Return
            MblnClickTaken = True
            MdtmNextDays = dtmDay
            RaiseEvent ucMonthCalendar_DayEnter(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim dtmDay As Date = MfnHitDay(e.Location)
            If dtmDay = Date.MinValue Then Return
            MdtmNextDays = dtmDay
            RaiseEvent ucMonthCalendar_DayDoubleClick(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>Redraws; a NowDays of this month that is not NextDays is handed on as DayChange.</summary>
        Public Overrides Sub Refresh()
            MyBase.Refresh()
            If MfnInMonth(MdtmNowDays) AndAlso MdtmNowDays.Date <> MdtmNextDays Then
                MdtmNextDays = MdtmNowDays.Date
                RaiseEvent ucMonthCalendar_DayChange(Me, EventArgs.Empty)
            End If
        End Sub

    End Class

End Namespace
