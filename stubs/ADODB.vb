' Stand-in for Microsoft's ADO (ADODB), a Windows COM library: only the members that the code calls,
' handing on to SQLite through Mono.Data.Sqlite. The database is the file that the connection string's DBQ= names.
Imports System.Data
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB
    Public Enum CursorTypeEnum
        adOpenKeyset = 1
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockOptimistic = 3
    End Enum

    <ProgId("ADODB.Connection")>
    Public Class Connection
        Friend Database As SqliteConnection

        Public Sub Open(ByVal ConnectionString As String)
            Dim file As Match = Regex.Match(ConnectionString, "DBQ=([^;]*)", RegexOptions.IgnoreCase)
            Database = New SqliteConnection("Data Source=" & file.Groups(1).Value & ";FailIfMissing=True")
            Database.Open()
        End Sub

        ''' <summary>
        ''' This stub's Execute is a Sub that returns nothing, unlike ADO, whose Connection.Execute
        ''' returns a Recordset.
        ''' </summary>
        Public Sub Execute(ByVal CommandText As String)
            Using command As New SqliteCommand(Recordset.ToSqlite(CommandText), Database)
                command.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            Database.Close()
        End Sub
    End Class

    ' The values of Execute's Parameters fill the command text's ? marks, in order.
    <ProgId("ADODB.Command")>
    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String

        ''' <summary>
        ''' RecordsAffected is never set in this stub, unlike ADO, which fills in the count of
        ''' affected records.
        ''' </summary>
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Parameters As Object() = Nothing) As Recordset
            Execute = New Recordset()
            Execute.Load(CommandText, ActiveConnection, Parameters)
        End Function
    End Class

    Public Class Field
        Private ReadOnly owner As Recordset
        Private ReadOnly name As String

        Friend Sub New(ByVal owner As Recordset, ByVal name As String)
            Me.owner = owner
            Me.name = name
        End Sub

        Public Property Value As Object
            Get
                Return owner.CurrentRow()(name)
            End Get
            Set(ByVal value As Object)
                owner.CurrentRow()(name) = If(value, DBNull.Value)
            End Set
        End Property
    End Class

    ' Reads all the rows of its query at Open; Update writes the added and changed rows back.
    <ProgId("ADODB.Recordset")>
    Public Class Recordset
        Private adapter As SqliteDataAdapter
        Private rows As DataTable
        Private position As Integer
        Public PageSize As Integer = 10

        ' Access's "select top N ..." is SQLite's "select ... limit N".
        Friend Shared Function ToSqlite(ByVal sql As String) As String
            Dim top As Match = Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not top.Success Then Return sql
            Return "select " & top.Groups(2).Value & " limit " & top.Groups(1).Value
        End Function

        ''' <summary>
        ''' CursorType and LockType are ignored here, so AddNew and Update work even after an
        ''' adLockReadOnly open, which ADO refuses.
        ''' </summary>
        Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, Optional ByVal CursorType As CursorTypeEnum = 0, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly)
            Load(Source, ActiveConnection, Nothing)
        End Sub

        Friend Sub Load(ByVal Source As String, ByVal ActiveConnection As Connection, ByVal Parameters As Object())
            adapter = New SqliteDataAdapter(ToSqlite(Source), ActiveConnection.Database)
            For Each value In If(Parameters, {})
                adapter.SelectCommand.Parameters.Add(New SqliteParameter() With {.Value = If(value, DBNull.Value)})
            Next
            rows = New DataTable()
            adapter.Fill(rows)
            position = 0
        End Sub

        Friend Function CurrentRow() As DataRow
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return rows.Rows(position)
        End Function

        Public ReadOnly Property EOF As Boolean
            Get
                Return position >= rows.Rows.Count
            End Get
        End Property

        Public ReadOnly Property Fields(ByVal name As String) As Field
            Get
                Return New Field(Me, name)
            End Get
        End Property

        Default Public Property Item(ByVal name As String) As Object
            Get
                Return Fields(name).Value
            End Get
            Set(ByVal value As Object)
                Fields(name).Value = value
            End Set
        End Property

        Public Sub MoveNext()
            position += 1
        End Sub

        Public Sub AddNew()
            rows.Rows.Add(rows.NewRow())
            position = rows.Rows.Count - 1
        End Sub

        Public Sub Update()
            Using builder As New SqliteCommandBuilder(adapter)
                adapter.Update(rows)
            End Using
        End Sub

        Public Sub Close()
            adapter.Dispose()
            rows = Nothing
        End Sub

        ''' <summary>
        ''' Always the full row count in this stub, whereas ADO gives -1 for its default
        ''' forward-only cursor.
        ''' </summary>
        Public ReadOnly Property RecordCount As Integer
            Get
                Return rows.Rows.Count
            End Get
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return CInt(Math.Ceiling(rows.Rows.Count / PageSize))
            End Get
        End Property

        Public WriteOnly Property AbsolutePage As Integer
            Set(ByVal value As Integer)
                position = (value - 1) * PageSize
            End Set
        End Property
    End Class
End Namespace
