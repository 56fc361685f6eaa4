''' <summary>
''' The scanner report: every TScanner row given to it, with its picture.
''' </summary>
Public Class rptVelrivioScanner
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property ReportTitle() As String
        Get
            Return "تقرير الاسكانر"
        End Get
    End Property
End Class
