''' <summary>
''' Closes itself when its But_Close button raises a Click event.
''' </summary>
Public Class About

    Private Sub But_Close_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles But_Close.Click
        Me.Close()
    End Sub
End Class
