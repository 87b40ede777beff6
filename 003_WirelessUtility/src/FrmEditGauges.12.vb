Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    Private Sub ChkEnableAngle_CheckedChanged(sender As Object, e As EventArgs)
        ' And does not short-circuit, so element 25 is read even when angle is unchecked.
        If ChkEnableAngle.Checked = True And Not _BLEAppArrayMessageINFO(25) = "l" And Not cboMode.Text = "INLINE" Then
            ChkAngleRestest.Enabled = True
        Else
            ChkAngleRestest.Enabled = False
            ' Unchecking prevents a disabled re-test from staying selected.
            ChkAngleRestest.Checked = False
        End If
    End Sub
End Class
