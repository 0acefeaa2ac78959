''' <summary>
''' Starts the site with ./start for the tests, waits for its page, and stops all it started.
''' </summary>
Public Class Site
	Implements IDisposable
	ReadOnly Server As Process = Process.Start(IO.Path.Combine(AppContext.BaseDirectory, "../../../../start"))
	Public ReadOnly Http As New HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}

	Public Sub New()
		' The first request compiles the page; give the build and that two minutes at most.
		For i = 1 To 120
			Try
				If Http.GetAsync("Calendar.aspx").Result.IsSuccessStatusCode Then Return
			Catch ex As AggregateException
			End Try
			Threading.Thread.Sleep(1000)
		Next
		Dispose()
		Throw New TimeoutException("The site did not start.")
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Server.Kill(True)
	End Sub
End Class
