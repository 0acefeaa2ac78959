Option Strict On
Option Explicit On 
Imports System.Web
Imports System.Web.SessionState

''' <summary>
''' ASP.NET binds the Application_ handlers below by name; while empty they change nothing.
''' </summary>
Public Class [Global]
	Inherits System.Web.HttpApplication

#Region " Component Designer Generated Code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()
	End Sub

	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.  Do not modify it
	'using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		components = New System.ComponentModel.Container()
	End Sub
	Private components As System.ComponentModel.Container

#End Region

	''' <summary>
	''' Runs for every request, so any work added here costs each page hit.
	''' </summary>
	Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
		' Fires at the beginning of each request
	End Sub

	Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
		' Fires upon attempting to authenticate the user
	End Sub

	Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
		' Fires when an error occurs
	End Sub


End Class
