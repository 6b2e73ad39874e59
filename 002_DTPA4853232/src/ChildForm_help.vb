''' <summary>
''' Closes this form when the Bt_Find_COM control raises its Click event.
''' </summary>
Public Class ChildForm_help

  Private Sub Button_close_help_Click(sender As Object, e As EventArgs) Handles Bt_Find_COM.Click
    Me.Close()
  End Sub
End Class
