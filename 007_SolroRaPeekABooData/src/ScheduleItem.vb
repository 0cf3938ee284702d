' Holds one recurring or one-time schedule (daily, weekly, monthly or one-time) with a start date
' and time, and decides whether a run is due. SetData parses a semicolon-separated text into the
' fields, GetData writes the same layout back, and DisplayText renders a multi-line readable
' version. RunUpdateNow compares a check date (passed in, or taken from LastUpdateDate) with
' StartedProcessingDate and the current clock, so callers set StartedProcessingDate before asking.
' Weekday and month names are stored as keys of uppercase names, and RunUpdateNow finds them by
' key with Contains.
Imports System.Text
<CLSCompliant(True), Serializable()> Public Class ScheduleItem
	''' <summary>
	''' Defaults give a fresh item a daily, every-day schedule; the minute, hour and day counts only
	''' matter once SetData or a property selects those kinds.
	''' </summary>
	Private m_ScheduleDailyDays As Int32 = 1
	Private m_ScheduleDailyMinutes As Int32 = 2
	Private m_ScheduleDailyHours As Int32 = 1
	Private m_ScheduleDailyOption As Int32 = SCHEDULE_DAILY.EVERYDAY
	Private m_ScheduleInterval As Int32
	Private m_ScheduleMonthlyDay As String
	Private m_ScheduleMonthlyDayNo As Int32
	Private m_ScheduleMonthlyOption As Int32
	''' <summary>
	''' Compared with the zero-based week index that RunUpdateNow computes for monthly weekday
	''' schedules.
	''' </summary>
	Private m_ScheduleMonthlyPosition As String
	''' <summary>
	''' Keyed by uppercase three-letter month names, because RunUpdateNow looks months up by key.
	''' </summary>
	Private m_ScheduleMonthlyMonths As New Collection
	Private m_ScheduleDates As String
	Private m_ScheduleTimes As String
	Private m_ScheduleOption As Int32
	Private m_LastUpdateDate As Date
	Private m_StartedProcessingDate As Date
	''' <summary>
	''' Defaults to 05:00 on the day the object is created; the time of day is the trigger time for
	''' all windowed checks.
	''' </summary>
	Private m_ScheduleDateStart As Date = Now.Date.AddHours(5)

	''' <summary>
	''' Keyed by uppercase full weekday names such as MONDAY, matching the names RunUpdateNow
	''' builds.
	''' </summary>
	Private m_ScheduleWeeklyDays As New Collection
	Private m_ScheduleWeeklyWeeks As Int32 = 1

	Private m_RunDate As Date
	Private m_LastRunDate As Date

	''' <summary>
	''' Produces the same layout SetData reads, such as "Daily;Start:&lt;date&gt;;On:Minutes:2". The
	''' start date uses the current culture's default format, so reading it back relies on the same
	''' culture. An unrecognised ScheduleOption yields an empty string.
	''' </summary>
	Public Function GetData() As String
		Dim data As String = String.Empty
		Dim stBuilder As New StringBuilder
		Select Case m_ScheduleOption
			Case SCHEDULE_OPTIONS.DAILY
				Select Case m_ScheduleDailyOption
					Case SCHEDULE_DAILY.EVERYMINUTE
						data = "Minutes:" & m_ScheduleDailyMinutes
					Case SCHEDULE_DAILY.EVERYHOUR
						data = "Hours:" & m_ScheduleDailyHours
					Case SCHEDULE_DAILY.EVERYDAY
						data = "Day"
					Case SCHEDULE_DAILY.EVERYWEEKDAY
						data = "WeekDay"
					Case SCHEDULE_DAILY.EVERYDAYS
						data = "Days:" & m_ScheduleDailyDays
				End Select
				stBuilder.AppendFormat("Daily;Start:{0};On:{1}", m_ScheduleDateStart, data)
			Case SCHEDULE_OPTIONS.WEEKLY
				Dim strDay As String
				' Every name is followed by a colon, so the list ends with a trailing colon that
				' SetData later drops as an empty piece.
				For Each strDay In m_ScheduleWeeklyDays
					data &= strDay & ":"
				Next
				stBuilder.AppendFormat("Weekly;Start:{0};On:{1};EveryWeek:{2}", m_ScheduleDateStart, data, m_ScheduleWeeklyWeeks)
			Case SCHEDULE_OPTIONS.MONTHLY
				Dim str As String
				For Each str In m_ScheduleMonthlyMonths
					data &= str & ":"
				Next
				' Position and day are written in that order after "The:", which is the order
				' SetData reads them back.
				stBuilder.AppendFormat("Monthly;Start:{0};Option:{1};Days:{2};The:{3}:{4};Months:{5}", m_ScheduleDateStart, m_ScheduleMonthlyOption, m_ScheduleMonthlyDayNo, m_ScheduleMonthlyPosition, m_ScheduleMonthlyDay, data)
			Case SCHEDULE_OPTIONS.ONETIME
				stBuilder.AppendFormat("OneTime;Start:{0}", m_ScheduleDateStart)
		End Select
		Return stBuilder.ToString
	End Function
	''' <summary>
	''' Reports the same fields as GetData, but with long date and time formats, one field per line,
	''' for display rather than parsing.
	''' </summary>
	Public Function DisplayText() As String
		Dim data As String = String.Empty
		Dim stBuilder As New StringBuilder
		Select Case m_ScheduleOption
			Case SCHEDULE_OPTIONS.DAILY
				Select Case m_ScheduleDailyOption
					Case SCHEDULE_DAILY.EVERYMINUTE
						data = "Minutes:" & m_ScheduleDailyMinutes
					Case SCHEDULE_DAILY.EVERYHOUR
						data = "Hours:" & m_ScheduleDailyHours
					Case SCHEDULE_DAILY.EVERYDAY
						data = "Day"
					Case SCHEDULE_DAILY.EVERYWEEKDAY
						data = "WeekDay"
					Case SCHEDULE_DAILY.EVERYDAYS
						data = "Days:" & m_ScheduleDailyDays
				End Select
				stBuilder.AppendFormat("Interval: Daily{2}Start Date: {0}{2}Start Time: {3}{2}On Each: {1}", m_ScheduleDateStart.ToLongDateString, data, Environment.NewLine, m_ScheduleDateStart.ToLongTimeString)
			Case SCHEDULE_OPTIONS.WEEKLY
				Dim strDay As String
				For Each strDay In m_ScheduleWeeklyDays
					' StrConv with vbProperCase turns a stored key such as MONDAY into Monday for
					' display.
					data &= StrConv(strDay, vbProperCase) & ":"
				Next
				stBuilder.AppendFormat("Interval: Weekly{3}Start Date: {0}{3}Start Time: {4}{3}On: {1}{3}Every WeekDay On: {2}", m_ScheduleDateStart.ToLongDateString, data, m_ScheduleWeeklyWeeks, Environment.NewLine, m_ScheduleDateStart.ToLongTimeString)
			Case SCHEDULE_OPTIONS.MONTHLY
				Dim str As String
				For Each str In m_ScheduleMonthlyMonths
					data &= str & ":"
				Next
				stBuilder.AppendFormat("Interval: Monthly{6}Start Date: {0}{6}Start Time: {7}{6}Option: {1}{6}Days: {2}{6}The:{3}:{4}{6}Months:{5}", m_ScheduleDateStart.ToLongDateString, m_ScheduleMonthlyOption, m_ScheduleMonthlyDayNo, m_ScheduleMonthlyPosition, m_ScheduleMonthlyDay, data, Environment.NewLine, m_ScheduleDateStart.ToLongTimeString)
			Case SCHEDULE_OPTIONS.ONETIME
				stBuilder.AppendFormat("Interval: OneTime{1}Start Date: {0}{1}Start Time: {2}", m_ScheduleDateStart.ToLongDateString, Environment.NewLine, m_ScheduleDateStart.ToLongTimeString)
		End Select
		Return stBuilder.ToString
	End Function

	''' <summary>
	''' Every timed branch returns True only when the clock is between the start time and 30 minutes
	''' after it, and the last check was on an earlier day (for the repeating kinds) or its time of
	''' day was earlier than the start time. For a 23:45
	''' start the window would end at 24:15, which Now.TimeOfDay never reaches, so only 15 minutes
	''' remain.
	''' </summary>
	Public Function RunUpdateNow(Optional ByVal LastUpdate As Date = Nothing) As Boolean
		Dim dtCheck As Date
		If LastUpdate.Equals(Date.MinValue) Then
			' Without a LastUpdate, the check date is LastUpdateDate at midnight, so any start
			' time on that day counts as later. Never updated, it is the first of January of the
			' StartedProcessingDate's year.
			dtCheck = m_LastUpdateDate.Date
			If dtCheck = Date.MinValue Then dtCheck = New Date(m_StartedProcessingDate.Year, 1, 1)
		Else
			' A passed LastUpdate keeps its time of day, so the time-of-day comparisons below use
			' the real check time rather than midnight.
			dtCheck = LastUpdate
		End If

		Select Case m_ScheduleOption
			Case SCHEDULE_OPTIONS.DAILY
				Select Case m_ScheduleDailyOption
					Case SCHEDULE_DAILY.EVERYMINUTE
						' Minute and hour schedules have no 30-minute window: once the start
						' moment has passed, they fire whenever enough time separates the check
						' from StartedProcessingDate. For example, a check at 10:00, processing at
						' 10:02 and a 2-minute interval give 2, so the result is True.
						If m_ScheduleDateStart < Now() Then
							If DateDiff(DateInterval.Minute, dtCheck, m_StartedProcessingDate) >= m_ScheduleDailyMinutes Then
								Return True
							End If
						End If

					Case SCHEDULE_DAILY.EVERYHOUR
						If m_ScheduleDateStart < Now() Then
							If DateDiff(DateInterval.Hour, dtCheck, m_StartedProcessingDate) >= m_ScheduleDailyHours Then
								Return True
							End If
						End If
					Case SCHEDULE_DAILY.EVERYDAY
						' Both sides are cut to dates, so this is a whole-day count; a check dated
						' after the processing day gives a negative count and never fires.
						If DateDiff(DateInterval.Day, dtCheck.Date, m_StartedProcessingDate.Date) >= 0 Then
							' On the same day, the check must have come before the start time (a
							' check at 04:00 against a 05:00 start passes); on any later
							' processing day this test always passes.
							If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay OrElse _
								(DateDiff(DateInterval.Day, dtCheck.Date, m_StartedProcessingDate.Date) > 0) Then
								Dim TimeNow As TimeSpan = Now.TimeOfDay

								If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
									If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
										Return True
									End If
								End If
							End If

						End If
					Case SCHEDULE_DAILY.EVERYDAYS
						' For example, with a 3-day interval, a check on Monday and processing on
						' Thursday give 3, which passes; Wednesday gives 2 and does not.
						If DateDiff(DateInterval.Day, dtCheck.Date, m_StartedProcessingDate.Date) >= m_ScheduleDailyDays Then
							If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay OrElse dtCheck.Date < m_StartedProcessingDate.Date Then
								Dim TimeNow As TimeSpan = Now.TimeOfDay
								If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
									If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
										Return True
									End If
								End If
							End If
						End If
					Case SCHEDULE_DAILY.EVERYWEEKDAY
						If DateDiff(DateInterval.Day, dtCheck.Date, m_StartedProcessingDate.Date) >= 1 Then
							' DayOfWeek values run from Sunday = 0 to Saturday = 6, so only Monday
							' through Friday pass.
							If m_StartedProcessingDate.DayOfWeek > 0 AndAlso m_StartedProcessingDate.DayOfWeek < 6 Then
								If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay OrElse dtCheck.Date < m_StartedProcessingDate.Date Then
									Dim TimeNow As TimeSpan = Now.TimeOfDay
									If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
										If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
											Return True
										End If
									End If
								End If
							End If
						End If
				End Select
			Case SCHEDULE_OPTIONS.WEEKLY
				' The week gap is measured with DateDiff's WeekOfYear interval between the check
				' and the processing date, not from ScheduleDateStart.
				If DateDiff(DateInterval.WeekOfYear, dtCheck, m_StartedProcessingDate) >= m_ScheduleWeeklyWeeks Then
					Dim Today As String = String.Empty
					' Builds the same uppercase names that SetData uses as keys, so Contains can
					' find the day.
					Select Case m_StartedProcessingDate.DayOfWeek
						Case DayOfWeek.Monday
							Today = "MONDAY"
						Case DayOfWeek.Tuesday
							Today = "TUESDAY"
						Case DayOfWeek.Wednesday
							Today = "WEDNESDAY"
						Case DayOfWeek.Thursday
							Today = "THURSDAY"
						Case DayOfWeek.Friday
							Today = "FRIDAY"
						Case DayOfWeek.Saturday
							Today = "SATURDAY"
						Case DayOfWeek.Sunday
							Today = "SUNDAY"
					End Select
					If m_ScheduleWeeklyDays.Contains(Today) Then
						If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay OrElse dtCheck.Date < m_StartedProcessingDate.Date Then
							Dim TimeNow As TimeSpan = Now.TimeOfDay
							If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
								If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
									Return True
								End If
							End If
						End If
					End If
				End If
			Case SCHEDULE_OPTIONS.MONTHLY
				'dtCheck is the DateTime of the last job run, we need to compare this with
				'the DateTime of when processing of tasks last started

				If DateDiff(DateInterval.Month, dtCheck, m_StartedProcessingDate) >= 1 Then

					'DateDiff returns larger than zero therefore, last run date is less than start processing date

					If m_ScheduleMonthlyMonths.Contains(Choose(m_StartedProcessingDate.Month, "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC").ToString) Then
						' Option 0 means a fixed day number in the month; any other value means a
						' weekday at a given position.
						If m_ScheduleMonthlyOption = 0 Then
							If m_StartedProcessingDate.Day = m_ScheduleMonthlyDayNo Then
								If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay OrElse dtCheck.Date < m_StartedProcessingDate.Date Then
									Dim TimeNow As TimeSpan = Now.TimeOfDay
									If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
										If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
											Return True
										End If
									End If
								End If
							End If
						Else
							' Gives the position of this weekday within the month. For example,
							' day 10 on a Wednesday gives (10 - 1) / 7 = 1. Day 5 on a Friday
							' gives 0. Days 1 to 7 always give 0.
							Dim intWeek As Int32 = Math.Floor((m_StartedProcessingDate.Day - 1) / 7)
							Dim Day As Int32
							' A name that matches none of these cases leaves Day at 0, which
							' equals DayOfWeek.Sunday.
							Select Case m_ScheduleMonthlyDay.ToLower
								Case "monday"
									Day = DayOfWeek.Monday
								Case "tuesday"
									Day = DayOfWeek.Tuesday
								Case "wednesday"
									Day = DayOfWeek.Wednesday
								Case "thursday"
									Day = DayOfWeek.Thursday
								Case "friday"
									Day = DayOfWeek.Friday
								Case "saturday"
									Day = DayOfWeek.Saturday
								Case "sunday"
									Day = DayOfWeek.Sunday
							End Select
							If intWeek = m_ScheduleMonthlyPosition AndAlso m_StartedProcessingDate.DayOfWeek = Day Then
								If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay OrElse dtCheck.Date < m_StartedProcessingDate.Date Then
									Dim TimeNow As TimeSpan = Now.TimeOfDay
									If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
										If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
											Return True
										End If
									End If
								End If
							End If
						End If
					End If
				End If
			Case SCHEDULE_OPTIONS.ONETIME
				' The start date is compared with today's clock date, not with
				' StartedProcessingDate, and only the check's time of day matters here, not its
				' date.
				If m_ScheduleDateStart.Date = Now.Date Then
					If dtCheck.TimeOfDay < m_ScheduleDateStart.TimeOfDay Then
						Dim TimeNow As TimeSpan = Now.TimeOfDay
						If TimeNow >= m_ScheduleDateStart.TimeOfDay Then
							If TimeNow <= m_ScheduleDateStart.TimeOfDay.Add(New TimeSpan(0, 30, 0)) Then
								Return True
							End If
						End If
					End If
				End If
		End Select
		Return False
	End Function
	''' <summary>
	''' Lowercases the whole input and splits it on semicolons; the first piece picks the kind, and
	''' later pieces are read by fixed position. If the start text is not a date, the kind is still
	''' set but the other fields keep their previous values.
	''' </summary>
	Public Sub SetData(ByVal Data As String)
		Dim strDate As String
		Dim strDetails() As String
		Dim strMonth As String
		Dim strOption() As String
		Dim strParts As String() = Data.ToLower.Split(";")
		If strParts.Length >= 2 Then
			Select Case strParts(0).ToLower
				Case "daily" 'Daily;Start:2;On:1
					m_ScheduleOption = SCHEDULE_OPTIONS.DAILY
					strDate = strParts(1).Replace("start:", "")
					If IsDate(strDate) Then
						m_ScheduleDateStart = Convert.ToDateTime(strDate)
						' For "On:Minutes:2" the split gives on, minutes and 2, so index 1 is the
						' kind and index 2 the count. The minutes, hours and days kinds need that
						' third piece.
						strOption = strParts(2).Split(":")
						Select Case strOption(1)
							Case "minutes"
								m_ScheduleDailyOption = SCHEDULE_DAILY.EVERYMINUTE
								If IsNumeric(strOption(2)) Then
									m_ScheduleDailyMinutes = strOption(2)
								End If

							Case "hours"
								m_ScheduleDailyOption = SCHEDULE_DAILY.EVERYHOUR
								If IsNumeric(strOption(2)) Then
									m_ScheduleDailyHours = strOption(2)
								End If
							Case "day"
								m_ScheduleDailyOption = SCHEDULE_DAILY.EVERYDAY
							Case "weekday"
								m_ScheduleDailyOption = SCHEDULE_DAILY.EVERYWEEKDAY
							' Any tag other than minutes, hours, day or weekday is read as an
							' every-N-days schedule.
							Case Else
								m_ScheduleDailyOption = SCHEDULE_DAILY.EVERYDAYS
								If IsNumeric(strOption(2)) Then
									m_ScheduleDailyDays = strOption(2)
								End If
						End Select
					End If
				Case "weekly" 'Weekly;Start:1/1/2014 5:00:00 pm;On:Monday:Tuesday;EveryWeek:1
					' The day list is replaced before the date is checked, so a weekly text with a
					' bad date leaves an empty day list.
					m_ScheduleWeeklyDays = New Collection
					m_ScheduleOption = SCHEDULE_OPTIONS.WEEKLY
					strDate = strParts(1).Replace("start:", "")
					Dim strDay As String
					If IsDate(strDate) Then
						m_ScheduleDateStart = Convert.ToDateTime(strDate)
						Dim strDays() As String = strParts(2).Replace("on:", "").Split(":")
						For Each strDay In strDays
							If strDay.Length > 0 Then
								' The uppercase name is both the value and the key; a repeated day
								' name is a duplicate key, which Collection.Add rejects with an
								' exception.
								m_ScheduleWeeklyDays.Add(strDay.ToUpper, strDay.ToUpper)
							End If
						Next
						strDetails = strParts(3).Split(":")
						If strDetails.Length = 2 Then
							If IsNumeric(strDetails(1)) Then
								m_ScheduleWeeklyWeeks = strDetails(1)
							End If
						End If
						' A week gap below 1 is raised to 1, so "EveryWeek:0" behaves like every
						' week.
						If m_ScheduleWeeklyWeeks < 1 Then
							m_ScheduleWeeklyWeeks = 1
						End If
					End If
				Case "monthly"
					'Monthly;Start:1/1/2014 5:00:00 pm;Option:0;Days:1;The:monday:first;Months:JAN:DEC
					'Monthly;Start:01/01/2013 5:00:00 pm;Option:1;Days:1;The:0:MONDAY;Months:JAN:DEC
					m_ScheduleOption = SCHEDULE_OPTIONS.MONTHLY
					strDate = strParts(1).Replace("start:", "")
					If IsDate(strDate) Then
						m_ScheduleDateStart = Convert.ToDateTime(strDate)
						strDetails = strParts(2).Split(":")
						If strDetails.Length = 2 Then
							If IsNumeric(strDetails(1)) Then
								m_ScheduleMonthlyOption = strDetails(1)
							End If
						End If
						strDetails = strParts(3).Split(":")
						If strDetails.Length = 2 Then
							If IsNumeric(strDetails(1)) Then
								m_ScheduleMonthlyDayNo = strDetails(1)
							End If
						End If

						strDetails = strParts(4).Split(":")
						' Needs at least the label, the position and the day, as in
						' "the:0:monday"; with fewer pieces both values keep what they held
						' before.
						If strDetails.Length > 2 Then
							m_ScheduleMonthlyPosition = strDetails(1)
							m_ScheduleMonthlyDay = strDetails(2)
						End If

						m_ScheduleMonthlyMonths = New Collection
						strDetails = strParts(5).Split(":")
						For Each strMonth In strDetails
							Select Case strMonth.ToLower
								' The leading "months" label and the empty piece after a trailing
								' colon match no month, so only real month names are kept.
								Case "jan", "feb", "mar", "apr", "may", "jun", "jul", "aug", "sep", "oct", "nov", "dec"
									m_ScheduleMonthlyMonths.Add(strMonth.ToUpper, strMonth.ToUpper)
							End Select
						Next
					End If

				Case "onetime"
					m_ScheduleOption = SCHEDULE_OPTIONS.ONETIME
					strDate = strParts(1).Replace("start:", "")
					If IsDate(strDate) Then
						m_ScheduleDateStart = Convert.ToDateTime(strDate)
					End If

			End Select
		End If
	End Sub

	Public Property RunDate() As Date
		Get
			Return m_RunDate
		End Get
		Set(ByVal value As Date)
			m_RunDate = value
		End Set
	End Property

	Public Property LastRunDate() As Date
		Get
			Return m_LastRunDate
		End Get
		Set(ByVal value As Date)
			m_LastRunDate = value
		End Set
	End Property

	''' <summary>
	''' Returns and replaces the collection object itself; RunUpdateNow looks its items up by key,
	''' so any collection set here needs uppercase month-name keys.
	''' </summary>
	Public Property ScheduleMonthlyMonths() As Collection
		Get
			Return m_ScheduleMonthlyMonths
		End Get
		Set(ByVal value As Collection)
			m_ScheduleMonthlyMonths = value
		End Set
	End Property

	Public Property ScheduleDailyDays() As Int32
		Get
			Return m_ScheduleDailyDays
		End Get
		Set(ByVal value As Int32)
			m_ScheduleDailyDays = value
		End Set
	End Property

	Public Property ScheduleDailyMinutes() As Int32
		Get
			Return m_ScheduleDailyMinutes
		End Get
		Set(ByVal value As Int32)
			m_ScheduleDailyMinutes = value
		End Set
	End Property

	Public Property ScheduleDailyOption() As Int32
		Get
			Return m_ScheduleDailyOption
		End Get
		Set(ByVal value As Int32)
			m_ScheduleDailyOption = value
		End Set
	End Property

	Public Property ScheduleInterval() As Int32
		Get
			Return m_ScheduleInterval
		End Get
		Set(ByVal value As Int32)
			m_ScheduleInterval = value
		End Set
	End Property

	Public Property ScheduleMonthlyDay() As String
		Get
			Return m_ScheduleMonthlyDay
		End Get
		Set(ByVal value As String)
			m_ScheduleMonthlyDay = value
		End Set
	End Property

	Public Property ScheduleMonthlyDayNo() As Int32
		Get
			Return m_ScheduleMonthlyDayNo
		End Get
		Set(ByVal value As Int32)
			m_ScheduleMonthlyDayNo = value
		End Set
	End Property

	Public Property ScheduleMonthlyOption() As Int32
		Get
			Return m_ScheduleMonthlyOption
		End Get
		Set(ByVal value As Int32)
			m_ScheduleMonthlyOption = value
		End Set
	End Property

	Public Property ScheduleMonthlyPosition() As String
		Get
			Return m_ScheduleMonthlyPosition
		End Get
		Set(ByVal value As String)
			m_ScheduleMonthlyPosition = value
		End Set
	End Property

	Public Property ScheduleOption() As Int32
		Get
			Return m_ScheduleOption
		End Get
		Set(ByVal value As Int32)
			m_ScheduleOption = value
		End Set
	End Property

	''' <summary>
	''' RunUpdateNow falls back to this value, cut to midnight, when it is given no LastUpdate.
	''' </summary>
	Public Property LastUpdateDate() As Date
		Get
			Return m_LastUpdateDate
		End Get
		Set(ByVal value As Date)
			m_LastUpdateDate = value
		End Set
	End Property

	Public Property ScheduleDateStart() As Date
		Get
			Return m_ScheduleDateStart
		End Get
		Set(ByVal value As Date)
			m_ScheduleDateStart = value
		End Set
	End Property

	''' <summary>
	''' Same key rule as the monthly list: RunUpdateNow searches by uppercase weekday name as key.
	''' </summary>
	Public Property ScheduleWeeklyDays() As Collection
		Get
			Return m_ScheduleWeeklyDays
		End Get
		Set(ByVal value As Collection)
			m_ScheduleWeeklyDays = value
		End Set
	End Property

	Public Property ScheduleWeeklyWeeks() As Int32
		Get
			Return m_ScheduleWeeklyWeeks
		End Get
		Set(ByVal value As Int32)
			m_ScheduleWeeklyWeeks = value
		End Set
	End Property

	Public Property ScheduleDailyHours() As Int32
		Get
			Return m_ScheduleDailyHours
		End Get
		Set(ByVal value As Int32)
			m_ScheduleDailyHours = value
		End Set
	End Property

	''' <summary>
	''' RunUpdateNow measures every day, week and month gap up to this date and takes the weekday
	''' and month from it, so it has to be set before that check.
	''' </summary>
	Public Property StartedProcessingDate() As Date
		Get
			Return m_StartedProcessingDate
		End Get
		Set(ByVal value As Date)
			m_StartedProcessingDate = value
		End Set
	End Property

	Public Property ScheduleDates() As String
		Get
			Return m_ScheduleDates
		End Get
		Set(ByVal value As String)
			m_ScheduleDates = value
		End Set
	End Property

	Public Property ScheduleTimes() As String
		Get
			Return m_ScheduleTimes
		End Get
		Set(ByVal value As String)
			m_ScheduleTimes = value
		End Set
	End Property

	Public Sub New()

	End Sub
	''' <summary>
	''' Parses a text in the layout GetData produces; fields the text does not set keep their
	''' defaults.
	''' </summary>
	Public Sub New(ByVal ScheduleData As String)
		SetData(ScheduleData)
	End Sub

End Class
