''' <summary>
''' Each of the Calendar page's jobs, through the site as a browser uses it.
''' </summary>
Public Class CalendarTests
	Implements IClassFixture(Of Site)
	ReadOnly Http As HttpClient

	Public Sub New(ByVal site As Site)
		Http = site.Http
	End Sub

	' Days since 1 Jan 2000, as the calendar's postback arguments count them.
	Private Shared Function Days(ByVal d As Date) As String
		Return CStr((d - #1/1/2000#).Days)
	End Function

	Private Shared Function Label(ByVal page As String) As String
		Return Regex.Match(page, "id=""lblDate"">([^<]*)").Groups(1).Value
	End Function

	' Opens the page and posts it back as its calendar link with this argument does.
	Private Function Click(ByVal arg As String) As String
		Dim page = Http.GetStringAsync("Calendar.aspx").Result
		Assert.Contains("__doPostBack('calSource','" & arg & "')", page)
		Dim form As New Dictionary(Of String, String) From {{"__EVENTTARGET", "calSource"}, {"__EVENTARGUMENT", arg}}
		For Each m As Match In Regex.Matches(page, "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
			form.TryAdd(m.Groups(1).Value, m.Groups(2).Value)
		Next
		Return Http.PostAsync("Calendar.aspx", New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
	End Function

	<Fact>
	Public Sub OpeningShowsToday()
		Assert.Equal("Current date: " & CStr(Date.Today), Label(Http.GetStringAsync("Calendar.aspx").Result))
	End Sub

	<Fact>
	Public Sub DayShowsThatDay()
		Assert.Equal("Selected date: " & CStr(Date.Today), Label(Click(Days(Date.Today))))
	End Sub

	<Fact>
	Public Sub WeekShowsItsFirstAndLastDays()
		Dim first = Date.Today.AddDays(-Date.Today.DayOfWeek)
		Dim m = Regex.Match(Label(Click("R" & Days(first) & "07")), "^Selected dates: (.+) to (.+)$")
		Assert.Equal(CStr(first), m.Groups(1).Value)
		Assert.True(CDate(m.Groups(2).Value) > first)
	End Sub

	<Fact>
	Public Sub NextMonthShowsTodayAgain()
		Dim nextMonth = Date.Today.AddDays(1 - Date.Today.Day).AddMonths(1)
		Dim page = Click("V" & Days(nextMonth))
		Assert.Contains(nextMonth.ToString("Y"), page)
		Assert.Equal("Current date: " & CStr(Date.Today), Label(page))
	End Sub
End Class
