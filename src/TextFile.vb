' Loads a document's text files into rich text panes and links text ranges to tree nodes through
' markup rows in the open DAO database. A pane is picked by a (df, dt) pair, which gives its state
' in dState and its control in atxDoc; trees use (tf, tt) the same way with tState and tlstTree.
' MarkupTree stores the current selection for the selected node. HighLightTextFile reads it back,
' loading another file through LoadFile when the row points elsewhere, and
' HighLightTextFileContext paints every matching range at once.
Imports Microsoft.Office.Interop.Access.Dao

Module TextFile

    Public Sub LoadText(ByVal df As Integer, ByVal dt As Integer)

        ' With a tree shown, the selected node's markup picks the file and range; the first file
        ' is loaded only when that lookup returns False.
        If Not NoTreeVisible() Then
            If Not HighLightTextFile(tfIndex, ttIndex, df, dt) Then LoadFirstFile(df, dt)
        Else
            LoadFirstFile(df, dt)
        End If
    End Sub

    Public Sub LoadFirstFile(ByVal df As Integer, ByVal dt As Integer)
        Dim sqlstring As String
        Dim tbFiles As Recordset

        ' Rows come in 序號 order, so the lowest one is loaded; with no rows the pane and its state
        ' are left unchanged.
        sqlstring = "SELECT * From [文件檔名] WHERE [文件ID] = " & Doc.ID & " ORDER BY [序號] "
        tbFiles = dbVALNEVIK.OpenRecordset(sqlstring)
        If tbFiles.RecordCount > 0 Then
            tbFiles.MoveFirst()
            dState(df, dt).FileID = tbFiles.Fields("檔名ID").Value
            dState(df, dt).FileName = tbFiles.Fields("名稱").Value
            LoadFile(df, dt)
        End If
        tbFiles.Close()
    End Sub

    Public Sub LoadFile(ByVal df As Integer, ByVal dt As Integer)
        Dim r As DocState
        Dim rtxDoc As RichTextBox

        r = dState(df, dt)
        rtxDoc = atxDoc(df, dt)

        rtxDoc.Cursor = Cursors.WaitCursor
        If MDICDP.mnuFirstLineIndented.Checked Then
            rtxDoc.SelectionIndent = 37
            rtxDoc.SelectionHangingIndent = -41
        Else
            rtxDoc.SelectionIndent = 0
            rtxDoc.SelectionHangingIndent = 0
        End If

        ' The path is ValnevikDocuments, a backslash and the stored file name, read as plain text;
        ' the Tag then carries the document ID.
        rtxDoc.LoadFile(ValnevikDocuments & "\" & r.FileName, RichTextBoxStreamType.PlainText)
        rtxDoc.Tag = r.ID
        rtxDoc.Cursor = Cursors.Default
    End Sub

    Public Sub MarkupTree(ByVal tf As Integer, ByVal tt As Integer, ByVal df As Integer, ByVal dt As Integer)
        Dim sb, ss, se As Integer, df0, tf0, nf As Integer
        Dim r As DocState
        Dim rtxDoc As RichTextBox
        Dim tvwTree As TreeView
        ' Nothing is stored when an index is negative, no file is loaded (FileID of zero or less)
        ' or no node is selected.
        If tf < 0 Or tt < 0 Or df < 0 Or dt < 0 Then Exit Sub
        tf0 = tState(tf, tt).ID
        r = dState(df, dt)
        rtxDoc = atxDoc(df, dt)
        tvwTree = tlstTree(tf, tt)
        If r.FileID <= 0 Then Exit Sub
        If tvwTree.SelectedNode Is Nothing Then Exit Sub
        df0 = r.FileID
        ' Start and end file are both the loaded file, and the end position is start plus length;
        ' for example, a selection at 120 of length 30 stores 120 and 150.
        sb = r.FileID
        ss = rtxDoc.SelectionStart
        se = ss + rtxDoc.SelectionLength
        nf = tvwTree.SelectedNode.Tag

        ' Seek needs a table recordset whose current index keys on tree ID, node ID and document
        ' ID in that order; a hit is edited and a miss adds a row, so each key keeps one range.
        tbMarkup.Seek("=", tf0, nf, r.ID)
        If tbMarkup.NoMatch Then
            tbMarkup.AddNew()
            tbMarkup.Fields("樹狀結構ID").Value = tf0
            tbMarkup.Fields("NodeID").Value = nf
            tbMarkup.Fields("文件ID").Value = r.ID
        Else
            tbMarkup.Edit()
        End If
        tbMarkup.Fields("起始檔案").Value = df0
        tbMarkup.Fields("起始位置").Value = ss
        tbMarkup.Fields("終結檔案").Value = sb
        tbMarkup.Fields("終結位置").Value = se
        tbMarkup.Update()

        rtxDoc.SelectionBackColor = MDICDP.txtMarkupColor.BackColor
    End Sub

    Public Function HighLightTextFile(ByVal tf As Integer, ByVal tt As Integer, ByVal df As Integer, ByVal dt As Integer) As Boolean
        Dim r As DocState, rt As TreeState

        Dim tf0, nf As Integer
        Dim rtxDoc As RichTextBox, df0, sb, se As Integer, ss As Integer
        Dim tvwTree As TreeView

        ' Returns False for negative indices, no selected node or no stored markup, and True
        ' whenever a row exists, even when neither branch below paints it.
        If tf < 0 Or tt < 0 Or df < 0 Or dt < 0 Then Return False

        r = dState(df, dt)
        rtxDoc = atxDoc(df, dt)

        rt = tState(tf, tt)
        tf0 = rt.ID
        tvwTree = tlstTree(tf, tt)
        If tvwTree.SelectedNode Is Nothing Then Return False
        nf = tvwTree.SelectedNode.Tag

        tbMarkup.Seek("=", tf0, nf, r.ID)
        If tbMarkup.NoMatch Then    ' Skip if markup not found.
            rtxDoc.SelectionLength = 0
            Return False
        End If

        df0 = tbMarkup.Fields("起始檔案").Value
        ss = tbMarkup.Fields("起始位置").Value
        sb = tbMarkup.Fields("終結檔案").Value
        se = tbMarkup.Fields("終結位置").Value

        ' A range in the loaded file is selected directly; otherwise, if the start file is not
        ' after the end file, that start file is loaded first and the stored positions are applied
        ' to it.
        If df0 = r.FileID And sb = r.FileID Then
            HighlightATX(rtxDoc, ss, se)
        ElseIf df0 <= sb Then
            dState(df, dt).FileID = df0
            dState(df, dt).FileName = GetTextFileName(r.ID, df0)
            LoadFile(df, dt)
            HighlightATX(rtxDoc, ss, se)
        End If
        Return True
    End Function

    Public Sub HighlightATX(ByRef atx As RichTextBox, ByVal StartPos As Long, ByVal EndPos As Long)
        atx.SelectionStart = atx.SelectionStart + atx.SelectionLength
        atx.SelectionStart = StartPos
        ' An end before the start gives an empty selection; for example, StartPos 10 and EndPos 4
        ' select nothing at 10.
        If (EndPos < StartPos) Then EndPos = StartPos
        atx.SelectionLength = EndPos - StartPos

        atx.ScrollToCaret()
    End Sub

    Public Sub HighLightTextFileContext(ByVal tf As Integer, ByVal tt As Integer, ByVal df As Integer, ByVal dt As Integer)
        Dim r As DocState, rt As TreeState
        Dim rtxDoc As RichTextBox, se As Integer, nh As Integer
        Dim tvwTree As TreeView
        Dim SQLString, nname As String, rsMarkup As Recordset

        If tf < 0 Or tt < 0 Or df < 0 Or dt < 0 Then Exit Sub

        r = dState(df, dt)
        rtxDoc = atxDoc(df, dt)

        rt = tState(tf, tt)
        tvwTree = tlstTree(tf, tt)
        If tvwTree.SelectedNode Is Nothing Then Exit Sub
        nname = tvwTree.SelectedNode.Text
        ' With no selection the search covers the whole file, from -1 to Integer.MaxValue. Both
        ' bounds are strict, so only ranges lying strictly inside are painted.
        If rtxDoc.SelectionLength > 0 Then
            nh = rtxDoc.SelectionStart
            se = nh + rtxDoc.SelectionLength
        Else
            nh = -1
            se = Integer.MaxValue
        End If

        ' Rows match when 範本 equals the tree state's ID, the node name equals the selected node's
        ' text with double quotes doubled, and both files are the loaded one, so same-named nodes
        ' in other matching trees count. For example, a selection at 100 of length 50 paints 120
        ' to 140 but not 100 to 140.
        SQLString = "SELECT 知識結構.範本, 樹狀結構.樹狀結構ID, 樹狀結構.節點ID, 樹狀結構.名稱, 文件標誌.文件ID, 文件標誌.起始檔案, 文件標誌.起始位置, 文件標誌.終結檔案, 文件標誌.終結位置 "
        SQLString = SQLString + "FROM 知識結構 INNER JOIN (樹狀結構 INNER JOIN 文件標誌 ON (樹狀結構.節點ID = 文件標誌.NodeID) AND (樹狀結構.樹狀結構ID = 文件標誌.樹狀結構ID)) ON 知識結構.ID = 樹狀結構.樹狀結構ID " + _
                      "WHERE 知識結構.範本=" & rt.ID & " AND 樹狀結構.名稱=""" & Replace(nname, """", """""") & """ AND 文件ID=" & r.ID & " AND 起始檔案=" & r.FileID & " AND 起始位置>" & nh & " AND 終結檔案=" & r.FileID & " AND 終結位置<" & se
        rsMarkup = dbVALNEVIK.OpenRecordset(SQLString)
        If rsMarkup.RecordCount = 0 Then rsMarkup.Close() : Exit Sub

        rsMarkup.MoveFirst()
        Do While Not rsMarkup.EOF
            rtxDoc.SelectionStart = rsMarkup.Fields("起始位置").Value
            rtxDoc.SelectionLength = rsMarkup.Fields("終結位置").Value - rtxDoc.SelectionStart
            rtxDoc.SelectionBackColor = MDICDP.txtMarkupColor.BackColor

            rsMarkup.MoveNext()
        Loop
        rtxDoc.SelectionLength = 0
        rsMarkup.Close()
    End Sub

    Public Sub DeleteDocMarkup(ByVal DocId As Integer)
        Dim SQLString As String

        SQLString = "Delete From [文件標誌] Where [文件ID] = " & DocId
        dbVALNEVIK.Execute(SQLString)

    End Sub

    Public Sub DeleteDocFile(ByVal DocId As Integer)
        Dim SQLString As String

        SQLString = "Delete From [文件檔名] Where [文件ID] = " & DocId
        dbVALNEVIK.Execute(SQLString)

    End Sub

    Public Sub DeleteDocFileMarkup(ByVal DocId As Integer, ByVal FileId As Integer)
        Dim SQLString As String

        SQLString = "Delete From [文件標誌] Where [文件ID] = " & DocId & " AND ([起始檔案]= " & FileId & " OR [終結檔案]= " & FileId & ")"
        dbVALNEVIK.Execute(SQLString)
    End Sub

    Public Sub EditCopy(ByVal EditControl As Object)
        ' RichTextBox does not derive from TextBox, so it reaches its own branch, where an empty
        ' selection leaves the clipboard unchanged.
        If TypeOf EditControl Is TextBox Then
            EditControl.copy()
        ElseIf TypeOf EditControl Is ListBox Then
            Clipboard.SetText(EditControl.SelectedItem.ToString)
        ElseIf TypeOf EditControl Is TreeView Then
            Clipboard.SetText(EditControl.SelectedNode.Text)
        ElseIf TypeOf EditControl Is RichTextBox Then
            If EditControl.SelectedText <> "" Then Clipboard.SetText(EditControl.SelectedText)
        End If
    End Sub

End Module
