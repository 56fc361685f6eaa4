Public Class frmPRINT

    Private Sub frmMY17_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Uses the outer form size, including borders and title bar, not ClientSize.
        Me.CrystalReportViewer1.Height = Me.Height
        Me.CrystalReportViewer1.Width = Me.Width
    End Sub
End Class
