' Stand-in for Crystal Reports (the report engine and its Windows Forms viewer), a renderer that
' no registry serves for Mono. A report holds the data set given to SetDataSource; the viewer
' shows the report's title and its TScanner rows (serial, name, picture) as a plain grid.
Imports System.ComponentModel

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public MustInherit Class ReportClass
        Inherits Component

        Public MustOverride ReadOnly Property ReportTitle() As String
        Public Property DataSource() As DataSet

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            DataSource = dataSet
        End Sub
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly title As New Label
        Private ReadOnly grid As New DataGridView
        Private source As Object

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property SelectionFormula() As String
        Public Property ViewTimeSelectionFormula() As String

        Public Sub New()
            title.Dock = DockStyle.Top
            title.TextAlign = ContentAlignment.MiddleCenter
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.RowTemplate.Height = 120
            grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            grid.Columns.Add("SCAN1", "مسلسل")
            grid.Columns.Add("SCAN2", "الاسم")
            grid.Columns.Add(New DataGridViewImageColumn With {.HeaderText = "الصورة", .ImageLayout = DataGridViewImageCellLayout.Zoom})
            ' A row with no picture gets an empty cell, where Mono's image cell draws its "no image" mark.
            AddHandler grid.CellPainting, Sub(sender As Object, e As DataGridViewCellPaintingEventArgs)
                                              If e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 AndAlso e.Value Is Nothing Then
                                                  e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
                                                  e.Handled = True
                                              End If
                                          End Sub
            Controls.Add(grid)
            Controls.Add(title)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report As CrystalReports.Engine.ReportClass = CType(value, CrystalReports.Engine.ReportClass)
                title.Text = report.ReportTitle
                grid.Rows.Clear()
                For Each row As DataRow In report.DataSource.Tables("TScanner").Rows
                    Dim picture As Image = Nothing
                    If Not row.IsNull("SCAN3") Then picture = Image.FromStream(New IO.MemoryStream(CType(row("SCAN3"), Byte())))
                    grid.Rows.Add(row("SCAN1"), row("SCAN2"), picture)
                Next
            End Set
        End Property
    End Class

End Namespace
