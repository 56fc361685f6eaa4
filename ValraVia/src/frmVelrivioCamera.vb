''' <summary>
''' Camera window: captures a frame, shows it, and hands it to the data-entry screen as the captured
''' picture.
''' </summary>
Public Class frmVelrivioCamera
    Private cam As New Camera

    Private Sub ButtonXP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP2.Click
        On Error Resume Next
        Dim frame As Image = cam.GrabFrame()
        If frame Is Nothing Then
            MessageBox.Show("لا توجد صورة من الكاميرا", "الكاميرا", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' The frame becomes PHOTOS\BradaVia.jpg, which the data screen's Save and Edit read.
        SaveCapture(frame, PictureBox1)
    End Sub

    Private Sub ButtonXP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonXP1.Click
        On Error Resume Next
        Scan = True
        f.Show()
        Me.Close()
    End Sub

End Class
