Imports Mono.Data.Sqlite

Namespace HazPlanDataSet3TableAdapters

    '''<summary>
    '''Reads the HazPlan table of HazPlan.mdb in the program folder into HazPlanDataSet3 and writes
    '''its added, changed and deleted rows back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True)> _
    Partial Public Class HazPlanTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Read only by Fill; when False, rows already in the table are left in place before the
        ''' adapter loads.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' A new adapter is built for each call. The "?" placeholders are positional, so parameters
        ''' must be added in the SQL's order. Insert binds all seven columns in SELECT order. Update
        ''' binds the six non-key columns from Name to Per Unit, and the key comes last.
        ''' </summary>
        Private Function NewAdapter(ByVal connection As SqliteConnection) As SqliteDataAdapter
            Dim adapter As New SqliteDataAdapter("SELECT HazplanID, Name, CASNo, Manufacturer, Location, Quantity, [Per Unit] FROM HazPlan", connection)
            Dim columns() As String = {"HazplanID", "Name", "CASNo", "Manufacturer", "Location", "Quantity", "Per Unit"}

            adapter.InsertCommand = New SqliteCommand("INSERT INTO HazPlan (HazplanID, Name, CASNo, Manufacturer, Location, Quantity, [Per Unit]) VALUES (?, ?, ?, ?, ?, ?, ?)", connection)
            adapter.UpdateCommand = New SqliteCommand("UPDATE HazPlan SET Name = ?, CASNo = ?, Manufacturer = ?, Location = ?, Quantity = ?, [Per Unit] = ? WHERE HazplanID = ?", connection)
            For Each column As String In columns
                adapter.InsertCommand.Parameters.Add(New SqliteParameter With {.SourceColumn = column})
                If column <> "HazplanID" Then adapter.UpdateCommand.Parameters.Add(New SqliteParameter With {.SourceColumn = column})
            Next
            ' The key is read from the row's Original version, so a row whose HazplanID was edited
            ' is still found by its old key.
            adapter.UpdateCommand.Parameters.Add(New SqliteParameter(Nothing, DbType.Int32, 0, "HazplanID") With {.SourceVersion = DataRowVersion.Original})
            adapter.DeleteCommand = New SqliteCommand("DELETE FROM HazPlan WHERE HazplanID = ?", connection)
            ' A deleted row has no Current version, so the key can only come from the Original
            ' one.
            adapter.DeleteCommand.Parameters.Add(New SqliteParameter(Nothing, DbType.Int32, 0, "HazplanID") With {.SourceVersion = DataRowVersion.Original})
            Return adapter
        End Function

        Private Function NewConnection() As SqliteConnection
            ' HazPlan.mdb is the database file in the program's startup folder, and it is opened
            ' through the SQLite provider.
            Return New SqliteConnection("Data Source=" & IO.Path.Combine(Windows.Forms.Application.StartupPath, "HazPlan.mdb"))
        End Function

        ''' <summary>
        ''' Returns the number of rows the adapter loaded into the table.
        ''' </summary>
        Public Overridable Function Fill(ByVal dataTable As HazPlanDataSet3.HazPlanDataTable) As Integer
            If Me.ClearBeforeFill Then
                dataTable.Clear()
            End If
            ' Neither method opens the connection; the data adapter opens a closed connection for
            ' the call and closes it again. Using disposes of both objects once the result is
            ' taken.
            Using connection As SqliteConnection = Me.NewConnection(), adapter As SqliteDataAdapter = Me.NewAdapter(connection)
                Return adapter.Fill(dataTable)
            End Using
        End Function

        ''' <summary>
        ''' Added rows go through INSERT, Modified rows through UPDATE and Deleted rows through
        ''' DELETE; the result is the count of rows affected.
        ''' </summary>
        Public Overridable Function Update(ByVal dataTable As HazPlanDataSet3.HazPlanDataTable) As Integer
            Using connection As SqliteConnection = Me.NewConnection(), adapter As SqliteDataAdapter = Me.NewAdapter(connection)
                Return adapter.Update(dataTable)
            End Using
        End Function
    End Class
End Namespace
