' Fills DataSet11 with three sample documents and 65 detail rows, then binds a new CrystalReport1
' to that dataset and shows it in the form's viewer.
Imports CrystalDecisions.CrystalReports.Engine
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing first leaves only the rows added here in the report.
        DataSet11.Documenti.Clear()
        DataSet11.Documenti.AddDocumentiRow(1, "D.d.T.", 10, Now.Date, "Cliente A")
        DataSet11.Documenti.AddDocumentiRow(2, "D.d.T.", 11, Now.Date, "Cliente B")
        DataSet11.Documenti.AddDocumentiRow(3, "D.d.T.", 12, Now.Date, "Cliente C")
        DataSet11.DocumentiDettagli.Clear()

        Dim I As Integer = 0
        For I = 1 To 25
            ' The first value yields 101 to 125 here, 201 to 225 and 301 to 315 below, so no two
            ' rows share it; the second value matches a Documenti row's first value.
            DataSet11.DocumentiDettagli.AddDocumentiDettagliRow(100 + I, 1, "A" & I.ToString(), "Prodotto A" & I.ToString())
        Next
        For I = 1 To 25
            DataSet11.DocumentiDettagli.AddDocumentiDettagliRow(200 + I, 2, "B" & I.ToString(), "Prodotto B" & I.ToString())
        Next
        For I = 1 To 15
            DataSet11.DocumentiDettagli.AddDocumentiDettagliRow(300 + I, 3, "C" & I.ToString(), "Prodotto C" & I.ToString())
        Next
        Dim Report As New CrystalReport1
        ' The data source is set before the viewer refreshes, so the report renders these rows.
        Report.SetDataSource(DataSet11)
        CrystalReportViewer1.ReportSource = Report
        CrystalReportViewer1.RefreshReport()
    End Sub
End Class
