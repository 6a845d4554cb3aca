Public Class Form1

    Private Sub ButtonRicette_Click(sender As Object, e As EventArgs) Handles ButtonRicette.Click
        FormRicette.Show()
    End Sub

    ''' <summary>
    ''' Called by FormRicette just before Application.Restart(): closing the main window ends this
    ''' instance, so that the restarted one starts clean.
    ''' </summary>
    Public Sub CloseProcess()
        Close()
    End Sub

End Class
