Option Explicit On

Partial Friend Class about
	Inherits System.Windows.Forms.Form
	
	' The title and version come from the assembly's information; Button1 closes the dialog.
	Private Sub about_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Label1.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString
	End Sub
End Class
