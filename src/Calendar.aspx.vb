Option Explicit On 
Option Strict On
Imports System 
Imports System.Web 
Imports System.Web.UI.WebControls 

''' <summary> 
'''   Page to Demonstrate Calendar Datashaping  
''' </summary>
Public Class Calendar
	Inherits System.Web.UI.Page 
	Protected WithEvents calSource As System.Web.UI.WebControls.Calendar
	Protected WithEvents lblDate As System.Web.UI.WebControls.Label 

#Region " Web Form Designer Generated Code "

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

	''' <summary>
	''' Runs on every request, postbacks included, and before SelectionChanged, so a selection's
	''' text replaces this date on the same request.
	''' </summary>
	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 

		'****************************************************** 
		'* Return The Current Date 
		'****************************************************** 
		lblDate.Text = "Current date: " & CStr(Date.Now.Date)
	End Sub 

	Private Sub calSource_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles calSource.SelectionChanged
		'****************************************************** 
		'* Return The Selected Date(s) In The Calendar Control
		'****************************************************** 
		If calSource.SelectedDates.Count = 1 Then
			lblDate.Text = "Selected date: " & CStr(calSource.SelectedDate)
		Else
			' Week and month selections hold consecutive days, so the first and last entries give
			' the range ends; CStr formats them in the current culture.
			lblDate.Text = "Selected dates: " & CStr(calSource.SelectedDates(0)) & " to " & CStr(calSource.SelectedDates(calSource.SelectedDates.Count - 1))
		End If
	End Sub

End Class
