' The typed data set that Form1 fills: delivery notes (Documenti) and their lines (DocumentiDettagli).
Public Class DataSet1
    Inherits DataSet

    ''' <summary>
    ''' Each instance builds its own tables in these initializers, which run before the constructor
    ''' adds them.
    ''' </summary>
    Public ReadOnly Property Documenti As New DocumentiDataTable
    Public ReadOnly Property DocumentiDettagli As New DocumentiDettagliDataTable

    Public Sub New()
        ' Adding both tables to Tables lets callers reach them by name, as the viewer and the
        ' tests do.
        Tables.Add(Documenti)
        Tables.Add(DocumentiDettagli)
    End Sub

    Public Class DocumentiDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Documenti")
            ' Columns.Add returns the new column, so Id is created and made the sole primary key
            ' at once; a repeated Id raises ConstraintException.
            PrimaryKey = {Columns.Add("Id", GetType(Integer))}
            Columns.Add("Tipo", GetType(String))
            Columns.Add("Numero", GetType(Integer))
            Columns.Add("Data", GetType(Date))
            Columns.Add("Cliente", GetType(String))
        End Sub

        Public Sub AddDocumentiRow(ByVal Id As Integer, ByVal Tipo As String, ByVal Numero As Integer, ByVal Data As Date, ByVal Cliente As String)
            Rows.Add(Id, Tipo, Numero, Data, Cliente)
        End Sub
    End Class

    Public Class DocumentiDettagliDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("DocumentiDettagli")
            PrimaryKey = {Columns.Add("Id", GetType(Integer))}
            ' IdDocumento refers to a Documenti Id by value alone; no relation links the two
            ' tables.
            Columns.Add("IdDocumento", GetType(Integer))
            Columns.Add("Codice", GetType(String))
            Columns.Add("Descrizione", GetType(String))
        End Sub

        Public Sub AddDocumentiDettagliRow(ByVal Id As Integer, ByVal IdDocumento As Integer, ByVal Codice As String, ByVal Descrizione As String)
            Rows.Add(Id, IdDocumento, Codice, Descrizione)
        End Sub
    End Class
End Class
