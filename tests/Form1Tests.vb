Imports CrystalDecisions.Windows.Forms
Imports Test
Imports Xunit

Public Class Form1Tests
    <Fact>
    Public Sub LoadShowsTheDocumentsAndTheirLinesInTheReport()
        Using Form As New Form1
            Form.Show()
            ' The cast holds only if the viewer is the form's first control.
            Dim Viewer As CrystalReportViewer = Form.Controls(0)
            Dim Report As CrystalReport1 = Viewer.ReportSource
            ' Showing the form must have put 3 notes and 65 lines into the report's data set.
            Assert.Equal(3, Report.DataSource.Tables("Documenti").Rows.Count)
            Assert.Equal(65, Report.DataSource.Tables("DocumentiDettagli").Rows.Count)
            ' The viewer's text lists every row only after RefreshReport has run, so finding a
            ' client name shows that it did.
            Assert.Contains("Cliente C", Viewer.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EachTableRefusesAnIdItAlreadyHolds()
        Dim Data As New DataSet1
        Data.Documenti.AddDocumentiRow(1, "D.d.T.", 10, Today, "Cliente A")
        ' Only Id is the key, so a new Numero and Cliente do not help: Id 1 is refused.
        Assert.Throws(Of ConstraintException)(Sub() Data.Documenti.AddDocumentiRow(1, "D.d.T.", 11, Today, "Cliente B"))
        Data.DocumentiDettagli.AddDocumentiDettagliRow(101, 1, "A1", "Prodotto A1")
        Assert.Throws(Of ConstraintException)(Sub() Data.DocumentiDettagli.AddDocumentiDettagliRow(101, 1, "A2", "Prodotto A2"))
    End Sub
End Class
