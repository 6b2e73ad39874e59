''' <summary>
''' Paints the MDI client area black on load, then opens one ChildForm_Read as an MDI child.
''' </summary>
Public Class MainForm

	Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		For Each ctl As Control In Me.Controls

			If TypeOf ctl Is MdiClient Then

				ctl.BackColor = Color.Black
				Exit For

			End If

		Next ctl

		Dim dlg As New ChildForm_Read
		dlg.MdiParent = Me
		dlg.Show()

	End Sub

End Class
