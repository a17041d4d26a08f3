' The report that Form1 shows. Its layout (.rpt) comes from the report designer and is not to be had;
' the stand-in viewer in stubs/ shows the data without it.
Public Class CrystalReport1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
