Friend Class OLEval
	Inherits System.Windows.Forms.Form
	
	' Continue lets the next Send go out as an evaluation copy; OLMain resets the flag after it.
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		AllowEvaluation = 1
		Me.Close()
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class
