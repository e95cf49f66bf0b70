''' <summary>
''' Closes itself when its OK button is clicked.
''' </summary>
Public Class Binderror

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
