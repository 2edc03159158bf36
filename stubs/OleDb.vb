' Stand-in for System.Data.OleDb and the Access database engine (Jet/ACE OLE DB provider), which
' Mono does not implement. Only the members that Achill calls; the SQL is handed on as it is to
' SQLite through Mono.Data.Sqlite, on the file that the connection string's Data Source names.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection

        Friend sqlConnection As SqliteConnection

        Public Sub New(ByVal sConnectionString As String)
            Dim sSource As String = sConnectionString.Substring(sConnectionString.IndexOf("Data Source=") + 12).Split(";"c)(0)
            sqlConnection = New SqliteConnection("Data Source=" & sSource.Replace("\", "/"))
        End Sub

        Public Sub Open()
            sqlConnection.Open()
        End Sub

        Public Sub Close()
            sqlConnection.Close()
        End Sub

    End Class

    ''' <summary>
    ''' OLE DB parameters are positional: the values fill the ? marks of the SQL in order.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal sName As String, ByVal oValue As Object)
            Add(oValue)
        End Sub

    End Class

    Public Class OleDbCommand

        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Private Function SqlCommand() As SqliteCommand
            Dim sqlCmd As New SqliteCommand(CommandText, Connection.sqlConnection)
            For Each oValue As Object In Parameters
                sqlCmd.Parameters.Add(New SqliteParameter With {.Value = oValue})
            Next
            Return sqlCmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(SqlCommand().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return SqlCommand().ExecuteNonQuery()
        End Function

    End Class

    Public Class OleDbDataReader

        Private sqlReader As SqliteDataReader

        Friend Sub New(ByVal sqlReader As SqliteDataReader)
            Me.sqlReader = sqlReader
        End Sub

        Public Function Read() As Boolean
            Return sqlReader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal sName As String) As Object
            Get
                Return sqlReader(sName)
            End Get
        End Property

        Public Sub Close()
            sqlReader.Close()
        End Sub

    End Class

End Namespace
