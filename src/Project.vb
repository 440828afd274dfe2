' The program's shared code, with what the Client Contact Type view page calls of it.
Public Class AspNetMaker9_Travel_System_Centralized

    ' True for Nothing, DBNull and an empty string
    Public Shared Function ew_Empty(value As Object) As Boolean
        Return value Is Nothing OrElse IsDBNull(value) OrElse value.Equals("")
    End Function

    ' Runs a query on the database of connection string "DB", its values bound as @p0, @p1, ...; closing the reader closes the connection
    Public Shared Function ew_Query(sql As String, ParamArray values() As Object) As IDataReader
        Dim conn As New SqliteConnection(ConfigurationManager.ConnectionStrings("DB").ConnectionString)
        conn.Open()
        Dim cmd As SqliteCommand = conn.CreateCommand()
        cmd.CommandText = sql
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
    End Function

    ' The phrases of a language file: <phrase id="..." value="..." />
    Public Class Phrases
        Private ReadOnly Values As New Dictionary(Of String, String)

        Public Sub New(path As String)
            For Each item As XElement In XDocument.Load(path).Descendants("phrase")
                Values(item.@id) = item.@value
            Next
        End Sub

        Public Function Phrase(id As String) As String
            Phrase = Nothing
            Values.TryGetValue(id, Phrase)
        End Function
    End Class

    ' The permission of the current user level on a table, bits of UserLevelPermissions.Permission: 1 add, 2 delete, 4 edit.
    ' No login exists in this part of the program, so every visitor has the anonymous user level; no row means no permission.
    Public Class UserLevelSecurity
        Public Const AnonymousUserLevel As Integer = -2
        Public ReadOnly CanAdd, CanDelete, CanEdit As Boolean

        Public Sub New(tableName As String)
            Dim permission As Integer
            Using row As IDataReader = ew_Query("SELECT Permission FROM UserLevelPermissions WHERE UserLevelID = @p0 AND TableName = @p1", AnonymousUserLevel, tableName)
                If row.Read() Then permission = CInt(row(0))
            End Using
            CanAdd = (permission And 1) <> 0
            CanDelete = (permission And 2) <> 0
            CanEdit = (permission And 4) <> 0
        End Sub
    End Class

    Public Class Field
        Public Visible As Boolean = True
        Public FldCaption, CellAttributes, ViewAttributes, ViewValue As String
        Public CurrentValue As Object

        Public Sub New(caption As String)
            FldCaption = caption
        End Sub

        Public Sub SetValue(value As Object)
            CurrentValue = value
            ViewValue = HttpUtility.HtmlEncode(Convert.ToString(value))
        End Sub
    End Class

    ' Table ClientContactType
    Public Class ClientContactTypeTable
        Public TableCaption As String = "Client Contact Type"
        Public RowAttributes, Export, ID As String
        Public TypeName As New Field("Type Name"), Sort As New Field("Sort"), Show As New Field("Show")

        ' Loads the record with this ID into the fields; False when there is none
        Public Function LoadRecord(key As String) As Boolean
            Using record As IDataReader = ew_Query("SELECT * FROM ClientContactType WHERE ID = @p0", key)
                If Not record.Read() Then Return False
                ID = Convert.ToString(record("ID"))
                TypeName.SetValue(record("TypeName"))
                Sort.SetValue(record("Sort"))
                Show.SetValue(record("Show"))
                Return True
            End Using
        End Function
    End Class
End Class
