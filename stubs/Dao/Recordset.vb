' Part of the DAO stand-in (see Dao.vb).
Namespace Microsoft.Office.Interop.Access.Dao

    ''' <summary>
    ''' A table recordset reads its table afresh, in the order of its Index, whenever it is moved to
    ''' the first or last record or sought, and writes through to the table. A query recordset holds
    ''' the rows its SQL gave; when the SQL reads one whole table, its rows are written back there.
    ''' </summary>
    Public Class Recordset
        Private ReadOnly db As Database
        ' The table that rows are written to, or Nothing.
        Private ReadOnly table As String
        Private ReadOnly isTable As Boolean
        Private indexName As String
        Private order As String() = {}
        Private columns As List(Of String)
        ' A row that can be written back carries its rowid after its columns.
        Private rows As List(Of Object())
        Private pos As Integer
        Private deleted As Boolean
        Private noMatchValue As Boolean
        ' Values set since Edit or AddNew, by column.
        Private buffer As Dictionary(Of String, Object)
        Private adding As Boolean

        Friend Sub New(ByVal db As Database, ByVal table As String)
            Me.db = db
            Me.table = table
            isTable = True
            Load()
        End Sub

        Friend Sub New(ByVal db As Database, ByVal sql As String, ByVal values As IList(Of Object))
            Me.db = db
            table = AccessSql.WholeTable(sql)
            rows = db.Read(sql, values, columns)
            If table IsNot Nothing Then columns.RemoveAt(columns.Count - 1)
        End Sub

        Friend Shared Function Quote(ByVal name As String) As String
            Return """" & name.Replace("""", """""") & """"
        End Function

        Private Function OrderBy() As String
            Return String.Join(", ", Array.ConvertAll(order, AddressOf Quote).Concat({"rowid"}))
        End Function

        Private Sub Load()
            rows = db.Read("SELECT *, rowid FROM " & Quote(table) & " ORDER BY " & OrderBy(), New Object() {}, columns)
            columns.RemoveAt(columns.Count - 1)
            deleted = False
        End Sub

        Private Function RowId(ByVal row As Object()) As Long
            Return CLng(row(row.Length - 1))
        End Function

        ''' <summary>
        ''' Reads the table again and stands on the row with this rowid, or before the first row.
        ''' </summary>
        Private Sub Reload(ByVal current As Long)
            Load()
            pos = rows.FindIndex(Function(r) RowId(r) = current)
        End Sub

        Private Sub NeedCurrent()
            If deleted OrElse pos < 0 OrElse pos >= rows.Count Then Throw New InvalidOperationException("沒有目前的記錄。")
        End Sub

        Public Property Index As String
            Get
                Return indexName
            End Get
            Set(ByVal value As String)
                order = db.IndexColumns(table, value)
                indexName = value
                Load()
                pos = 0
            End Set
        End Property

        ''' <summary>
        ''' Makes current the first row, in index order, whose leading index columns equal the keys.
        ''' </summary>
        Public Sub Seek(ByVal Comparison As String, ByVal ParamArray Key() As Object)
            If order.Length = 0 Then Throw New InvalidOperationException("沒有目前的索引，無法執行 Seek。")
            If Comparison.Trim() <> "=" Then Throw New NotSupportedException("Seek """ & Comparison & """")
            Dim where As New List(Of String)
            For i As Integer = 0 To Key.Length - 1
                where.Add(Quote(order(i)) & " = @p" & i)
            Next
            Dim found = db.Scalar("SELECT rowid FROM " & Quote(table) & " WHERE " & String.Join(" AND ", where) &
                                  " ORDER BY " & OrderBy() & " LIMIT 1", Key)
            noMatchValue = found Is Nothing
            If Not noMatchValue Then Reload(CLng(found))
            buffer = Nothing
        End Sub

        Public ReadOnly Property NoMatch As Boolean
            Get
                Return noMatchValue
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return pos >= rows.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                If isTable Then Return CInt(db.Scalar("SELECT COUNT(*) FROM " & Quote(table), New Object() {}))
                Return rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            If isTable Then Load()
            buffer = Nothing
            pos = 0
            deleted = False
            NeedCurrent()
        End Sub

        Public Sub MoveLast()
            If isTable Then Load()
            buffer = Nothing
            pos = rows.Count - 1
            deleted = False
            NeedCurrent()
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("沒有目前的記錄。")
            buffer = Nothing
            ' After Delete the next row already stands where the deleted one stood.
            If deleted Then deleted = False Else pos += 1
        End Sub

        Public Sub AddNew()
            buffer = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            adding = True
        End Sub

        Public Sub Edit()
            NeedCurrent()
            buffer = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            adding = False
        End Sub

        ''' <summary>
        ''' Writes the row begun by AddNew or Edit. After AddNew the current row stays as it was.
        ''' </summary>
        Public Sub Update(Optional ByVal UpdateType As UpdateTypeEnum = UpdateTypeEnum.dbUpdateRegular, Optional ByVal Force As Boolean = False)
            If buffer Is Nothing Then Throw New InvalidOperationException("未先呼叫 AddNew 或 Edit，無法 Update。")
            If table Is Nothing Then Throw New InvalidOperationException("無法更新此資料集。")
            Dim names As New List(Of String)(buffer.Keys)
            Dim values As New List(Of Object)(buffer.Values)
            Dim written As Long
            If adding Then
                Dim marks As New List(Of String)
                For i As Integer = 0 To names.Count - 1
                    marks.Add("@p" & i)
                Next
                If names.Count = 0 Then
                    db.Run("INSERT INTO " & Quote(table) & " DEFAULT VALUES", values)
                Else
                    db.Run("INSERT INTO " & Quote(table) & " (" & String.Join(", ", names.ConvertAll(AddressOf Quote)) &
                           ") VALUES (" & String.Join(", ", marks) & ")", values)
                End If
                written = CLng(db.Scalar("SELECT last_insert_rowid()", New Object() {}))
            Else
                NeedCurrent()
                written = RowId(rows(pos))
                Dim sets As New List(Of String)
                For i As Integer = 0 To names.Count - 1
                    sets.Add(Quote(names(i)) & " = @p" & i)
                Next
                values.Add(written)
                If names.Count > 0 Then
                    db.Run("UPDATE " & Quote(table) & " SET " & String.Join(", ", sets) & " WHERE rowid = @p" & names.Count, values)
                End If
            End If
            buffer = Nothing
            If isTable Then
                Reload(If(adding, If(pos >= 0 AndAlso pos < rows.Count, RowId(rows(pos)), -1), written))
            Else
                Dim fresh = db.Read("SELECT *, rowid FROM " & Quote(table) & " WHERE rowid = @p0", New Object() {written}, Nothing)
                If adding Then rows.Add(fresh(0)) Else rows(pos) = fresh(0)
            End If
        End Sub

        Public Sub Delete()
            NeedCurrent()
            If table Is Nothing Then Throw New InvalidOperationException("無法更新此資料集。")
            db.Run("DELETE FROM " & Quote(table) & " WHERE rowid = @p0", New Object() {RowId(rows(pos))})
            rows.RemoveAt(pos)
            deleted = True
        End Sub

        Public Sub Close()
            rows = New List(Of Object())
            buffer = Nothing
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Name As String) As Field
            Get
                Return Fields(Name)
            End Get
        End Property

        ''' <summary>
        ''' A column's own name, from a name in any case, with or without [ ].
        ''' </summary>
        Friend Function ColumnName(ByVal name As String) As String
            Dim bare = name.Trim().Trim("[]".ToCharArray())
            Dim found = columns.Find(Function(c) String.Equals(c, bare, StringComparison.OrdinalIgnoreCase))
            If found Is Nothing Then Throw New ArgumentException("此集合中找不到項目 '" & name & "'。")
            Return found
        End Function

        Friend Function GetValue(ByVal column As String) As Object
            If buffer IsNot Nothing AndAlso buffer.ContainsKey(column) Then Return buffer(column)
            If buffer IsNot Nothing AndAlso adding Then Return DBNull.Value
            NeedCurrent()
            Dim v = rows(pos)(columns.IndexOf(column))
            ' An Access Long Integer is 32 bits wide.
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Friend Sub SetValue(ByVal column As String, ByVal value As Object)
            If buffer Is Nothing Then Throw New InvalidOperationException("未先呼叫 AddNew 或 Edit，無法設定欄位。")
            buffer(column) = value
        End Sub

    End Class

End Namespace
