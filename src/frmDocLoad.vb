''' <summary>
''' Dialog for choosing a stored text file and loading it into the document slot dState(dfIndex,
''' dtIndex). On load, the list is filled through ListTextFileName. The Load button copies the slot
''' and asks before replacing an already loaded file. It then stores the chosen file's ID and name
''' back into the slot and calls LoadFile with the same indices.
''' </summary>
Public Class frmDocLoad

    Private Sub frmDocLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToParent()

        If Not dState(dfIndex, dtIndex).Visible Then Exit Sub

        txtDocName.Text = dState(dfIndex, dtIndex).Caption

        ListTextFileName(dState(dfIndex, dtIndex).ID, lstTextFile)
        ' Enabling cmdLoad only when files exist ensures SelectedItem is set when cmdLoad_Click
        ' reads it.
        If lstTextFile.Items.Count > 0 Then
            lstTextFile.SelectedIndex = 0
            cmdLoad.Enabled = True
        Else
            cmdLoad.Enabled = False
        End If
        lstTextFile.Select()

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click

        Dim DocS As DocState
        Dim TFName As String
        DocS = dState(dfIndex, dtIndex)
        TFName = lstTextFile.SelectedItem.ToString

        ' FileID -1 means nothing is loaded yet, so only a replacement needs confirmation.
        If DocS.FileID <> -1 Then
            Dim intRet As Integer
            Dim strMsg As String
            Dim strTitle As String
            Dim Style As Integer

            strTitle = "取代文件內容"
            strMsg = "您確定將" & DocFolder(dfIndex).Text & "中的文件【"
            strMsg = strMsg & TabCaption(dtIndex) & DocS.Caption & "】取代成為檔案 "
            strMsg = strMsg & TFName
            strMsg = strMsg & " 嗎？"
            Style = vbOKCancel + vbQuestion
            intRet = MsgBox(strMsg, Style, strTitle)
            If intRet = vbCancel Then Exit Sub
        End If

        DocS.FileID = lstTextFile.SelectedItem.itemid
        DocS.FileName = TFName
        ' LoadFile receives only the indices, so the slot must hold the new FileID and FileName
        ' first.
        dState(dfIndex, dtIndex) = DocS
        LoadFile(dfIndex, dtIndex)

        Me.Close()

    End Sub


End Class
