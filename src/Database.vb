' Wraps a DAO database through one database handle and module-level recordsets that every routine
' here shares. List routines walk a recordset or run a query, fill a ListBox with ItemData pairs
' of a name and an ID, and then select the first entry. Lookup routines Seek on a table
' recordset's current index and read its 名稱 field. Because the recordsets are shared, each Seek or
' list pass moves their current record for later callers.
Imports DAO = Microsoft.Office.Interop.Access.Dao

Module Database

    Public dbEngine As DAO.DBEngine
    Public dbVALNEVIK As DAO.Database
    Public tbDocList As DAO.Recordset
    Public tbDocFile As DAO.Recordset
    Public tbTreeList As DAO.Recordset
    Public tbDocTreeLink As DAO.Recordset
    Public tbTree As DAO.Recordset
    Public tbMarkup As DAO.Recordset

    Public qTree As DAO.Recordset
    Public qDoc As DAO.Recordset


    Public Const BOOK_TREE As Integer = 0
    Public Const TREE_BOOK As Integer = 1
    Public Const BOOK_CAT As Integer = 2
    Public Const TREE_CAT As Integer = 3

    ''' <summary>
    ''' Scans all of tbTreeList and keeps only rows whose 類型 equals TreeStyle. The recordset is left
    ''' at EOF afterwards, so a caller relying on its current record must Seek again.
    ''' </summary>
    Public Sub ListTreeName(ByRef lstTree As ListBox, ByVal TreeStyle As Integer)

        lstTree.Items.Clear()

        ' MoveFirst raises an error on an empty recordset, so it is guarded. With no rows, EOF is
        ' already true and the loop is skipped.
        If tbTreeList.RecordCount > 0 Then
            tbTreeList.MoveFirst()
        End If
        While Not tbTreeList.EOF
            If tbTreeList("類型").Value = TreeStyle Then
                lstTree.Items.Add(New ItemData(tbTreeList("名稱").Value, tbTreeList("ID").Value))
            End If
            tbTreeList.MoveNext()
        End While

        ' Selecting index 0 only when something was added avoids an out-of-range error on an empty
        ' list.
        If lstTree.Items.Count > 0 Then
            lstTree.SelectedIndex = 0
        End If

    End Sub
    Public Sub ListDocName(ByRef lstDoc As ListBox)

        lstDoc.Items.Clear()

        If tbDocList.RecordCount > 0 Then
            tbDocList.MoveFirst()
        End If
        While Not tbDocList.EOF
            lstDoc.Items.Add(New ItemData(tbDocList("名稱").Value, tbDocList("ID").Value))
            tbDocList.MoveNext()
        End While

        If lstDoc.Items.Count > 0 Then
            lstDoc.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Seeks on a two-part key of DocID then FileID, so tbDocFile's current index must have those
    ''' keys in that order.
    ''' </summary>
    Public Function GetTextFileName(ByVal DocID As Integer, ByVal FileID As Integer) As String
        tbDocFile.Seek("=", DocID, FileID)
        GetTextFileName = tbDocFile("名稱").Value

    End Function
    ''' <summary>
    ''' Templates are rows of tbTreeList itself. The first Seek finds the context and reads its 範本
    ''' ID, and the second looks that ID up. Example: context 12 with 範本 = 3 returns row 3's 名稱, or
    ''' "" if no row 3 exists.
    ''' </summary>
    Public Function GetTemplateName(ByVal ContextId As Integer) As String
        Dim TemplateId As Integer
        Dim TemplateName As String

        tbTreeList.Seek("=", ContextId)
        TemplateId = tbTreeList("範本").Value
        tbTreeList.Seek("=", TemplateId)
        If Not tbTreeList.NoMatch Then
            TemplateName = tbTreeList("名稱").Value
        Else
            TemplateName = ""
        End If
        GetTemplateName = TemplateName

    End Function
    Public Sub ListTextFileName(ByVal DocId As Integer, ByRef lstTextFile As ListBox)
        Dim rsTextFile As DAO.Recordset

        Dim qry As String

        lstTextFile.Items.Clear()

        qry = "SELECT * From [文件檔名] WHERE [文件ID] = " & DocId & " ORDER BY [序號] "

        rsTextFile = dbVALNEVIK.OpenRecordset(qry)

        ' An empty result returns with the list cleared and nothing selected. A nonzero
        ' RecordCount is enough here even though DAO counts only records visited so far.
        If rsTextFile.RecordCount = 0 Then rsTextFile.Close() : Exit Sub

        rsTextFile.MoveFirst()
        While Not rsTextFile.EOF
            lstTextFile.Items.Add(New ItemData(rsTextFile("名稱").Value, rsTextFile("檔名ID").Value))
            rsTextFile.MoveNext()
        End While
        rsTextFile.Close()

        lstTextFile.SelectedIndex = 0


    End Sub
    ''' <summary>
    ''' Lists every 知識結構 row whose 範本 is TemplateId, ordered by ID.
    ''' </summary>
    Public Sub ListTemplateLinkContextName(ByVal TemplateId As Integer, ByRef lstContextLink As ListBox)
        Dim rsContextName As DAO.Recordset
        Dim qry As String

        lstContextLink.Items.Clear()

        qry = "SELECT * From [知識結構] WHERE [範本] = " & TemplateId & " ORDER BY [ID] "

        rsContextName = dbVALNEVIK.OpenRecordset(qry)

        If rsContextName.RecordCount = 0 Then rsContextName.Close() : Exit Sub

        rsContextName.MoveFirst()
        While Not rsContextName.EOF
            lstContextLink.Items.Add(New ItemData(rsContextName("名稱").Value, rsContextName("ID").Value))
            rsContextName.MoveNext()
        End While
        rsContextName.Close()

        lstContextLink.SelectedIndex = 0


    End Sub
    Public Function TreeExist(ByVal TreeName As String) As Boolean
        Dim rsTree As DAO.Recordset
        Dim qdfTree As DAO.QueryDef
        Dim qry As String

        ' A parameter query keeps the name out of the SQL text, so names containing quotes still
        ' match literally. The empty QueryDef name makes it temporary and unsaved.
        qry = "PARAMETERS [pName] Text ( 255 ); SELECT * From [知識結構] WHERE [名稱] = [pName]"

        qdfTree = dbVALNEVIK.CreateQueryDef("", qry)
        qdfTree.Parameters("pName").Value = TreeName
        rsTree = qdfTree.OpenRecordset()

        TreeExist = (rsTree.RecordCount > 0)

        rsTree.Close()
        qdfTree.Close()

    End Function
    Public Function DocExist(ByVal DocName As String) As Boolean
        Dim rsDoc As DAO.Recordset
        Dim qdfDoc As DAO.QueryDef
        Dim qry As String

        qry = "PARAMETERS [pName] Text ( 255 ); SELECT * From [文件] WHERE [名稱] = [pName]"

        qdfDoc = dbVALNEVIK.CreateQueryDef("", qry)
        qdfDoc.Parameters("pName").Value = DocName
        rsDoc = qdfDoc.OpenRecordset()

        DocExist = (rsDoc.RecordCount > 0)

        rsDoc.Close()
        qdfDoc.Close()
    End Function
    ''' <summary>
    ''' True when at least one 知識結構 row refers to TemplateId in 範本.
    ''' </summary>
    Public Function IsContextTemplateUsed(ByVal TemplateId As Integer)
        Dim rsContextTemplate As DAO.Recordset
        Dim qry As String

        qry = "SELECT * From [知識結構] WHERE [範本] = " & TemplateId & ""

        rsContextTemplate = dbVALNEVIK.OpenRecordset(qry)

        IsContextTemplateUsed = (rsContextTemplate.RecordCount > 0)

        rsContextTemplate.Close()

    End Function
    Public Sub ListDocLinkTreeName(ByVal DocId As Integer, ByRef lstDocLinkTree As ListBox)
        Dim rsTreeLinkName As DAO.Recordset
        Dim qry As String

        lstDocLinkTree.Items.Clear()

        ' 文件標誌 can hold several rows for the same document and tree. GROUP BY collapses them so
        ' each linked tree appears once, sorted by name.
        qry = "SELECT 文件標誌.樹狀結構ID, 知識結構.名稱 FROM 文件標誌 INNER JOIN 知識結構 ON 文件標誌.樹狀結構ID = 知識結構.ID WHERE(((文件標誌.文件ID) =" & DocId &
            ")) GROUP BY 文件標誌.樹狀結構ID, 知識結構.名稱 ORDER BY 知識結構.名稱;"

        rsTreeLinkName = dbVALNEVIK.OpenRecordset(qry)

        If rsTreeLinkName.RecordCount = 0 Then rsTreeLinkName.Close() : Exit Sub

        rsTreeLinkName.MoveFirst()
        While Not rsTreeLinkName.EOF
            lstDocLinkTree.Items.Add(New ItemData(rsTreeLinkName("名稱").Value, rsTreeLinkName("樹狀結構ID").Value))
            rsTreeLinkName.MoveNext()
        End While
        rsTreeLinkName.Close()

        lstDocLinkTree.SelectedIndex = 0

    End Sub
    Public Sub ListTreeLinkDocName(ByVal TreeId As Integer, ByRef lstTreeLinkDoc As ListBox)
        Dim rsLinkedDocName As DAO.Recordset
        Dim qry As String

        lstTreeLinkDoc.Items.Clear()

        ' Mirror of ListDocLinkTreeName: each document linked to TreeId appears once, whatever the
        ' number of 文件標誌 rows.
        qry = "SELECT 文件標誌.文件ID, 文件.名稱 FROM 文件標誌 INNER JOIN 文件 ON 文件標誌.文件ID = 文件.ID WHERE(((文件標誌.樹狀結構ID) =" & TreeId &
            ")) GROUP BY 文件標誌.文件ID, 文件.名稱 ORDER BY 文件.名稱;"

        rsLinkedDocName = dbVALNEVIK.OpenRecordset(qry)

        If rsLinkedDocName.RecordCount = 0 Then rsLinkedDocName.Close() : Exit Sub

        rsLinkedDocName.MoveFirst()
        While Not rsLinkedDocName.EOF
            lstTreeLinkDoc.Items.Add(New ItemData(rsLinkedDocName("名稱").Value, rsLinkedDocName("文件ID").Value))
            rsLinkedDocName.MoveNext()
        End While
        rsLinkedDocName.Close()

        lstTreeLinkDoc.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Builds a slash-separated path from the root down to NodeId by following Father links upward,
    ''' with Father = -1 marking the root. Example: node 7 "C" has Father 4 "B", and 4 has Father 1
    ''' "A", which has Father -1. The path grows from "C" to "B/C" to "A/B/C".
    ''' </summary>
    Public Function GetNodePath(ByVal TreeId As Integer, ByVal NodeId As Integer) As String
        Dim strParentName As String
        Dim intFatherId As Integer

        ' Switches tbTree to the Node index keyed on TreeId and NodeId, and leaves it set for
        ' later users of tbTree.
        tbTree.Index = "Node"

        tbTree.Seek("=", TreeId, NodeId)
        If tbTree.NoMatch Then
            strParentName = ""
        Else

            ' A node that is its own father yields "", as does a missing node, or an ancestor that
            ' is missing or is its own father.
            If tbTree("Father").Value = NodeId Then
                strParentName = ""
            Else
                strParentName = tbTree("名稱").Value
                intFatherId = tbTree("Father").Value

                While (intFatherId <> -1)
                    tbTree.Seek("=", TreeId, intFatherId)
                    If tbTree.NoMatch Then
                        strParentName = ""
                        Exit While
                    End If
                    If tbTree("Father").Value = intFatherId Then
                        strParentName = ""
                        Exit While
                    End If
                    strParentName = tbTree("名稱").Value & "/" & strParentName
                    intFatherId = tbTree("Father").Value
                End While
            End If

        End If

        GetNodePath = strParentName

    End Function
    ''' <summary>
    ''' Seek uses tbDocList's current index, which must be keyed on ID.
    ''' </summary>
    Public Function GetDocName(ByVal DocID As Integer) As String
        tbDocList.Seek("=", DocID)
        GetDocName = tbDocList("名稱").Value

    End Function

    ''' <summary>
    ''' Moves tbTreeList's current record, which ListTreeName's loop also walks.
    ''' </summary>
    Public Function GetTreeName(ByVal TreeID As Integer) As String
        tbTreeList.Seek("=", TreeID)
        GetTreeName = tbTreeList("名稱").Value

    End Function

End Module
