' Handles the btnColors click by making PnlChartChoices visible, catching and discarding any
' exception thrown.
Partial Public Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click
        Try
            PnlChartChoices.Visible = True
        Catch ex As Exception

        End Try
    End Sub

End Class
