''' <summary>
''' The camera report: every TScanner row given to it, with its picture.
''' </summary>
Public Class rptVelrivioCamera
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property ReportTitle() As String
        Get
            Return "تقرير الكاميرا"
        End Get
    End Property
End Class
