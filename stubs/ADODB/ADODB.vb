' Stand-in for the ADODB and ADOX COM interop assemblies, which need Windows. It holds only what
' frmCollect.AddARecord calls, and hands the work on to Mono.Data.Sqlite: the connection string's
' Data Source names the SQLite file, and Execute runs the command's SQL with its parameters bound
' in the order they were appended.
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum DataTypeEnum
        adInteger = 3
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Class Connection
        Friend database As SqliteConnection

        Public Sub Open(ByVal connectionString As String)
            database = New SqliteConnection(connectionString)
            database.Open()
        End Sub

        Public Sub Close()
            database.Close()
        End Sub
    End Class

    Public Class Parameter
        Friend type As DataTypeEnum
        Friend value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly items As New List(Of Parameter)

        Public Sub Append(ByVal item As Parameter)
            items.Add(item)
        End Sub
    End Class

    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String
        Public ReadOnly Parameters As New Parameters

        Public Function CreateParameter(ByVal name As String, ByVal type As DataTypeEnum, ByVal direction As ParameterDirectionEnum, ByVal size As Integer, ByVal value As Object) As Parameter
            Return New Parameter With {.type = type, .value = value}
        End Function

        Public Function Execute() As Integer
            Using cmd As New SqliteCommand(CommandText, ActiveConnection.database)
                For Each item As Parameter In Parameters.items
                    Dim dbType As DbType = If(item.type = DataTypeEnum.adInteger, DbType.Int32, DbType.String)
                    cmd.Parameters.Add(New SqliteParameter(dbType, item.value))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace

Namespace ADOX

    Public Class Table
        Public Name As String
    End Class

    Public Class Catalog
        Public ActiveConnection As Object
    End Class
End Namespace
