' Form that hides itself as soon as it loads, ignoring any error while doing so.
Option Strict Off
Option Explicit On

Friend Class FOknoRGB
    Inherits System.Windows.Forms.Form
	
	Private Sub OknoRGB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		
		Me.Hide()
		
	End Sub
End Class
