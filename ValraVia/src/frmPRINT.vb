''' <summary>
''' Stretches the report viewer to fill the form's client area on every resize.
''' </summary>
Public Class frmPRINT

    Private Sub frmPRINT_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any error while setting the viewer's size is skipped rather than raised.
        On Error Resume Next
        Me.CrystalReportViewer1.Height = Me.ClientSize.Height
        Me.CrystalReportViewer1.Width = Me.ClientSize.Width
    End Sub
End Class
