' Stand-in for the Crystal Reports engine, which needs Windows: a report only keeps the data set it is given.
Namespace CrystalReports.Engine
    Public Class ReportDocument
        Public ReadOnly Property DataSource As DataSet

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _DataSource = dataSet
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace
