' Stand-in for the framework's business and data layer, which can't be had here: a business object
' works on the rows of its CurrentDataTable, one of them the current row, and fills it from
' PostgreSQL through Npgsql, which stands in for the SQL server the program was written for.
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace Business

    Public MustInherit Class BusinessLayer

        ''' <summary>The data source every business object fills from; the start sets it.</summary>
        Public Shared Property ConnectionString As String

        Public ReadOnly Property CurrentDataTable As New DataTable
        Private _currentIndex As Integer = -1

        Public ReadOnly Property Count As Integer
            Get
                Return Me.CurrentDataTable.Rows.Count
            End Get
        End Property

        Protected ReadOnly Property CurrentRow As DataRow
            Get
                Return Me.CurrentDataTable.Rows(_currentIndex)
            End Get
        End Property

        ''' <summary>Adds a row and makes it the current one.</summary>
        Public Sub NewRow()
            Me.CurrentDataTable.Rows.Add(Me.CurrentDataTable.NewRow())
            _currentIndex = Me.Count - 1
        End Sub

        ''' <summary>Gives this business object once for each row, positioned on that row.</summary>
        Public Iterator Function GetEnumerable() As IEnumerable
            For index As Integer = 0 To Me.Count - 1
                _currentIndex = index
                Yield Me
            Next
        End Function

        ''' <summary>Replaces the rows with the result of the SQL; T-SQL's "top N" becomes "limit N".</summary>
        Public Sub FillDataTable(ByVal sql As String)
            Dim match As Match = Regex.Match(sql, "^(\s*select\s+)top\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If match.Success Then sql = match.Result("$1$3 limit $2")
            Using adapter As New NpgsqlDataAdapter(sql, ConnectionString)
                Me.CurrentDataTable.Clear()
                adapter.Fill(Me.CurrentDataTable)
            End Using
            _currentIndex = -1
        End Sub

    End Class

End Namespace
