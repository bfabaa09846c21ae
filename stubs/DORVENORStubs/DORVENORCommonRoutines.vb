' Stand-in for the maker's DORVENORCommonRoutines library: only the members the program calls,
' running its SQL against the SQLite database DORVENOR.db.

Namespace DORVENORCommonRoutines

    Public Class CommonRoutines
        Public Class ErrorData
            Public sMessage As String = ""
        End Class

        Public OperationalErrors As New List(Of ErrorData)
        Private m_Mode As EnumSets.DORVENOROperationalMode

        Public Sub New(ByVal Mode As EnumSets.DORVENOROperationalMode)
            m_Mode = Mode
        End Sub

        ''' <summary>
        ''' Runs the SQL and returns its rows. On any failure AOK is False and the database's
        ''' message goes into OperationalErrors.
        ''' </summary>
        Public Function SelectRowsIntoDataTable(ByVal SQL As String, ByRef AOK As Boolean) As DataTable
            Dim DT As New DataTable
            Try
                Using cn As SqliteConnection = CommonApplicationData.OpenDatabase()
                    Using da As New SqliteDataAdapter(SQL, cn)
                        da.Fill(DT)
                    End Using
                End Using
                AOK = True
            Catch ex As Exception
                AOK = False
                OperationalErrors.Add(New ErrorData With {.sMessage = ex.Message})
            End Try
            Return DT
        End Function

        ''' <summary>
        ''' Whether the events table has a MagMw column.
        ''' </summary>
        Public Function MagMwExists() As Boolean
            Dim AOK As Boolean = False
            Dim DT As DataTable = SelectRowsIntoDataTable("PRAGMA table_info(tbl_GNTNZDataDORVENOR)", AOK)
            For Each row As DataRow In DT.Rows
                If String.Equals(CStr(row("name")), "MagMw", StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
    End Class

End Namespace
