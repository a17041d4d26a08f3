' Stand-in for the Crystal Reports viewer, which needs Windows: it lists the report's data set as text,
' each table's name, then its rows, one row a line.
Namespace Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.TextBox

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String
        Public Property ReportSource As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub

        Public Sub RefreshReport()
            Dim Lines As New System.Text.StringBuilder
            For Each Table As DataTable In CType(ReportSource, CrystalReports.Engine.ReportDocument).DataSource.Tables
                Lines.AppendLine(Table.TableName)
                For Each Row As DataRow In Table.Rows
                    Lines.AppendLine(String.Join("  ", Row.ItemArray))
                Next
            Next
            Text = Lines.ToString()
        End Sub
    End Class
End Namespace
