' Stand-in for the maker's DORVENORConfiguration library: only the members the program calls,
' with the configuration kept in the SQLite database DORVENOR.db.

Namespace DORVENORConfiguration

    Public Class EnumSets
        Public Enum DORVENOROperationalMode
            OperationalMode
        End Enum

        Public Enum SQLTextID
            SELECT_DEFAULT
        End Enum

        Public Enum PValues
            AllColumnWidths
        End Enum
    End Class

    Public Class CommonApplicationData
        ''' <summary>
        ''' The folder named by DORVENOR_DATA when set, else the machine's common application data
        ''' folder. The program keeps "DORVENOR Data Folder" under it.
        ''' </summary>
        Public ReadOnly Property ApplicationFolderPath As String
            Get
                Dim sFolder As String = Environment.GetEnvironmentVariable("DORVENOR_DATA")
                If String.IsNullOrEmpty(sFolder) Then
                    sFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                End If
                Return sFolder
            End Get
        End Property

        Friend Shared Function OpenDatabase() As SqliteConnection
            Dim cQC As New CommonApplicationData
            Dim cn As New SqliteConnection("Data Source=" & cQC.ApplicationFolderPath & "\DORVENOR Data Folder\DORVENOR.db;FailIfMissing=True")
            cn.Open()
            Return cn
        End Function
    End Class

    Public Class DORVENORConfig
        ''' <summary>
        ''' The SQL text for an id. The default select ends where the caller adds the table name.
        ''' </summary>
        Public Function FetchSQLT(ByVal ID As EnumSets.SQLTextID, ByVal Text As String) As String
            Select Case ID
                Case EnumSets.SQLTextID.SELECT_DEFAULT
                    Return "SELECT * FROM"
            End Select
            Return Text
        End Function

        ''' <summary>
        ''' The value stored for the id in tbl_Parameters; throws when there is none.
        ''' </summary>
        Public Function GetParameterForID(ByVal ID As EnumSets.PValues) As Object
            Using cn As SqliteConnection = CommonApplicationData.OpenDatabase()
                Using cmd As New SqliteCommand("SELECT ParameterValue FROM tbl_Parameters WHERE ParameterID = @id", cn)
                    cmd.Parameters.AddWithValue("@id", ID.ToString)
                    Dim oValue As Object = cmd.ExecuteScalar()
                    If oValue Is Nothing OrElse IsDBNull(oValue) Then
                        Throw New InvalidOperationException("No parameter is stored for " & ID.ToString)
                    End If
                    Return oValue
                End Using
            End Using
        End Function
    End Class

End Namespace
