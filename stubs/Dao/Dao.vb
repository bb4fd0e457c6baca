' Stand-in for DAO (Microsoft.Office.Interop.Access.Dao), the COM library that valnevik opens its
' Access database with; there is no COM and no Access here. It keeps only the members that valnevik
' calls and hands them on to SQLite through Mono.Data.Sqlite: the .accdb file is an SQLite database,
' the Access SQL that valnevik writes is turned into SQLite's by AccessSql, and a DAO index named N on
' table T is the SQLite index "T.N".
Imports Mono.Data.Sqlite

Namespace Microsoft.Office.Interop.Access.Dao

    Public Enum UpdateTypeEnum
        dbUpdateRegular = 1
        dbUpdateCurrentRecord = 2
        dbUpdateBatch = 4
    End Enum

    Public Class DBEngine
        Public Function OpenDatabase(ByVal Name As String) As Database
            Return New Database(Name)
        End Function
    End Class

    Public Class Database
        Private ReadOnly connection As SqliteConnection

        Friend Sub New(ByVal path As String)
            ' The program names its files the Windows way.
            path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("找不到資料庫檔案 " & path, path)
            connection = New SqliteConnection("Data Source=" & path)
            connection.Open()
        End Sub

        ''' <summary>
        ''' A table's name gives a table recordset, that is sought by its Index; anything else is SQL.
        ''' </summary>
        Public Function OpenRecordset(ByVal Name As String) As Recordset
            Dim table As String = Name.Trim("[]".ToCharArray())
            If CLng(Scalar("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table' AND name = @p0", {table})) > 0 Then
                Return New Recordset(Me, table)
            End If
            Return New Recordset(Me, AccessSql.Translate(Name, Nothing), New Object() {})
        End Function

        Public Sub Execute(ByVal Query As String)
            Run(AccessSql.Translate(Query, Nothing), New Object() {})
        End Sub

        Public Function CreateQueryDef(ByVal Name As String, ByVal SQLText As String) As QueryDef
            Return New QueryDef(Me, SQLText)
        End Function

        Public Sub Close()
            connection.Close()
        End Sub

        ''' <summary>
        ''' A command whose parameters @p0, @p1, … take the values in order.
        ''' </summary>
        Friend Function Command(ByVal sql As String, ByVal values As IList(Of Object)) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, connection)
            For i As Integer = 0 To values.Count - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i, If(values(i), DBNull.Value)))
            Next
            Return cmd
        End Function

        Friend Sub Run(ByVal sql As String, ByVal values As IList(Of Object))
            Using cmd = Command(sql, values)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Friend Function Scalar(ByVal sql As String, ByVal values As IList(Of Object)) As Object
            Using cmd = Command(sql, values)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' Reads every row of a query, with the names of its columns.
        ''' </summary>
        Friend Function Read(ByVal sql As String, ByVal values As IList(Of Object), ByRef columns As List(Of String)) As List(Of Object())
            Dim rows As New List(Of Object())
            Using cmd = Command(sql, values), reader = cmd.ExecuteReader()
                columns = New List(Of String)
                For i As Integer = 0 To reader.FieldCount - 1
                    columns.Add(reader.GetName(i))
                Next
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    rows.Add(row)
                End While
            End Using
            Return rows
        End Function

        ''' <summary>
        ''' The columns of a table's index "table.name", in key order.
        ''' </summary>
        Friend Function IndexColumns(ByVal table As String, ByVal name As String) As String()
            Dim columns As List(Of String) = Nothing
            Dim rows = Read("PRAGMA index_info(" & Recordset.Quote(table & "." & name) & ")", New Object() {}, columns)
            If rows.Count = 0 Then Throw New ArgumentException("'" & name & "' 不是資料表 '" & table & "' 的索引。")
            rows.Sort(Function(a, b) CLng(a(0)).CompareTo(CLng(b(0))))
            Return rows.ConvertAll(Function(r) CStr(r(2))).ToArray()
        End Function
    End Class

    Public Class QueryDef
        Private ReadOnly db As Database
        Private ReadOnly sqlText As String
        Private ReadOnly params As Parameters

        Friend Sub New(ByVal db As Database, ByVal sqlText As String)
            Me.db = db
            Me.sqlText = sqlText
            params = New Parameters(AccessSql.ParameterNames(sqlText))
        End Sub

        Public ReadOnly Property Parameters As Parameters
            Get
                Return params
            End Get
        End Property

        Public Function OpenRecordset() As Recordset
            Return New Recordset(db, AccessSql.Translate(sqlText, params.Names), params.Values)
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class Parameters
        Friend ReadOnly Names As List(Of String)
        Private ReadOnly items As New List(Of Parameter)

        Friend Sub New(ByVal names As List(Of String))
            Me.Names = names
            For Each n In names
                items.Add(New Parameter())
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As Parameter
            Get
                Dim i = Names.FindIndex(Function(n) String.Equals(n, Name.Trim("[]".ToCharArray()), StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Throw New ArgumentException("參數 '" & Name & "' 不在此集合中。")
                Return items(i)
            End Get
        End Property

        Friend ReadOnly Property Values As List(Of Object)
            Get
                Return items.ConvertAll(Function(p) p.Value)
            End Get
        End Property
    End Class

    Public Class Parameter
        Public Property Value As Object
    End Class

    Public Class Fields
        Private ReadOnly rs As Recordset

        Friend Sub New(ByVal rs As Recordset)
            Me.rs = rs
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As Field
            Get
                Return New Field(rs, rs.ColumnName(Name))
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly rs As Recordset
        Private ReadOnly column As String

        Friend Sub New(ByVal rs As Recordset, ByVal column As String)
            Me.rs = rs
            Me.column = column
        End Sub

        ''' <summary>
        ''' A Field given as the value stands for its own value.
        ''' </summary>
        Public Property Value As Object
            Get
                Return rs.GetValue(column)
            End Get
            Set(ByVal v As Object)
                If TypeOf v Is Field Then v = DirectCast(v, Field).Value
                rs.SetValue(column, v)
            End Set
        End Property
    End Class

End Namespace
