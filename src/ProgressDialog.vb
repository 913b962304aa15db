''' <summary>
''' Shows a progress bar driven by a timer that fills over 140 ticks and then closes the dialog with
''' an OK result. Load resets the tick count, so each showing starts from zero.
''' </summary>
Public Class ProgressDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Set dialog result OK
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Close the dialog
        Me.Close()
    End Sub
    Dim Count As Int32 = 0
    Private Sub ProgressDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Count = 0
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Count += 1
        If Count >= 140 Then
            Count = 140
            OK_Button_Click(sender, e)
        End If
        ' Count is capped at 140, so the value never exceeds 100. For example, 70 ticks gives
        ' 70/140*100 = 50, shown as 50%.
        prgbProgress.Value = (Count / 140) * 100
        lblProgress.Text = Format(prgbProgress.Value / 100, "0%")
    End Sub

End Class
