''' <summary>
''' A child window that shows one of two document folders, numbered 0 and 1, each holding four
''' rich-text pages on a tab control. On load it takes its folder and page numbers from the shared
''' dfIndex and dtIndex, so those must be set before the form is shown, and it registers its four
''' text boxes in atxDoc. Activation and tab changes write this window's folder and page back into
''' dfIndex and dtIndex, and the context-menu commands pass those values to the markup and retrieval
''' routines. Closing asks for confirmation when any page is visible, clears the folder's page state
''' in dState, and passes the current-folder role to the other folder if it is open.
''' </summary>
Public Class frmDoc
    Dim fIndex As Integer       '視窗的文件
    Dim tIndex As Integer       '視窗的文件頁面索引

    ''' <summary>
    ''' When this folder is already current, dtIndex is left alone so that the page chosen by a tab
    ''' change stays. Example: folder 1 current on page 2, this window is folder 0 with tIndex 0, so
    ''' activating it gives dfIndex 0 and dtIndex 0.
    ''' </summary>
    Private Sub frmDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If dfIndex <> fIndex Then
            dfIndex = fIndex
            dtIndex = tIndex
        End If
    End Sub

    ''' <summary>
    ''' When the parent window is closing, MDIForm_QueryUnload runs once unless MDI_CLOSE is already
    ''' set, and the close is cancelled if it still is not set afterwards. Once MDI_CLOSE is set,
    ''' the per-folder prompt in CloseDoc is skipped.
    ''' </summary>
    Private Sub frmDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer

        If e.CloseReason = CloseReason.MdiFormClosing Then
            If Not MDI_CLOSE Then
                Call MDIForm_QueryUnload()
            End If
            If Not MDI_CLOSE Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        If Not MDI_CLOSE Then
            If Not CloseDoc() Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Puts the parent's menu item back to its open label. Folder numbers other than 0 or 1
        ' leave the menu unchanged.
        Select Case fIndex
            Case 0
                MDICDP.FileDocMenuItem1.Text = "開啟文件夾一"
            Case 1
                MDICDP.FileDocMenuItem2.Text = "開啟文件夾二"
        End Select

        dfState(fIndex).Opened = 0

        ' FileID is reset to -1 and FileName to an empty string for all four pages.
        For i = 0 To 3
            dState(fIndex, i).Visible = 0
            dState(fIndex, i).FileID = -1
            dState(fIndex, i).FileName = ""
        Next i

        ' 1 - dfIndex assumes exactly two folders, 0 and 1, so closing the current folder hands
        ' that role, with the page it shows, to the other one if it is open.
        If dfIndex = fIndex Then            '若關閉(現時文件夾)
            If dfState(1 - dfIndex).Opened Then
                dfIndex = 1 - dfIndex       '設定另一紙夾為現時文件夾
                dtIndex = DocFolder(dfIndex).tIndex
            Else
                dfIndex = -1                '設定無紙夾為現時文件夾
                dtIndex = 0                 '設定現時文件頁1為現時文件頁
            End If
        End If

        ' Runs only after dfIndex and dtIndex have been settled, so the status reflects the folder
        ' that is now current.
        Call UpdateFolderStatus()
    End Sub

    Private Sub frmDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer

        ' fIndex and tIndex are fixed here, and every later handler indexes the shared arrays with
        ' them.
        fIndex = dfIndex            '返回現時視窗的文件
        tIndex = dtIndex

        Me.MdiParent = MDICDP       '設定文件夾為MDI應用程式視窗МDI父視窗
        Select Case fIndex
            Case 0
                Me.Text = "文件夾一"
                MDICDP.FileDocMenuItem1.Text = "關閉文件夾一"
            Case 1
                Me.Text = "文件夾二"
                MDICDP.FileDocMenuItem2.Text = "關閉文件夾二"
        End Select

        dfState(fIndex).Opened = True
        Call SetDocPos(fIndex, ArrangeMode)
        tabDoc.Left = 4         '紙夾定位調整
        tabDoc.Top = 4
        Me.lstTextFile.Left = tabDoc.Left + 75
        Me.lstTextFile.Top = tabDoc.Top + 75
        ' The list starts hidden, and choosing an entry hides it again.
        Me.lstTextFile.Visible = False

        RichTextBox1.Left = 4   '文件頁定位調整
        RichTextBox1.Top = 4
        RichTextBox2.Left = 4
        RichTextBox2.Top = 4
        RichTextBox3.Left = 4
        RichTextBox3.Top = 4
        RichTextBox4.Left = 4
        RichTextBox4.Top = 4

        RichTextBox1.HideSelection = False
        RichTextBox2.HideSelection = False
        RichTextBox3.HideSelection = False
        RichTextBox4.HideSelection = False

        ' Reads the AllowEdited checked state at load time. The context menu checks it again each
        ' time it opens.
        RichTextBox1.ReadOnly = Not MDICDP.AllowEdited.Checked
        RichTextBox2.ReadOnly = Not MDICDP.AllowEdited.Checked
        RichTextBox3.ReadOnly = Not MDICDP.AllowEdited.Checked
        RichTextBox4.ReadOnly = Not MDICDP.AllowEdited.Checked

        ' Lets other routines reach a page through atxDoc(folder, page).
        atxDoc(fIndex, 0) = RichTextBox1        '初設文件對象
        atxDoc(fIndex, 1) = RichTextBox2        '初設文件對象
        atxDoc(fIndex, 2) = RichTextBox3        '初設文件對象
        atxDoc(fIndex, 3) = RichTextBox4        '初設文件對象
    End Sub

    ''' <summary>
    ''' The tab control is inset 4 pixels on each side, so 8 is taken off. The pages are 16 narrower
    ''' and 32 shorter than the tab's client area. Example: a 600x400 client area gives a 592x392
    ''' tab control.
    ''' </summary>
    Private Sub frmDoc_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        tabDoc.Width = Me.ClientSize.Width - 8
        tabDoc.Height = Me.ClientSize.Height - 8

        RichTextBox1.Width = tabDoc.ClientSize.Width - 16
        RichTextBox1.Height = tabDoc.ClientSize.Height - 32
        RichTextBox2.Width = RichTextBox1.Width
        RichTextBox2.Height = RichTextBox1.Height
        RichTextBox3.Width = RichTextBox1.Width
        RichTextBox3.Height = RichTextBox1.Height
        RichTextBox4.Width = RichTextBox1.Width
        RichTextBox4.Height = RichTextBox1.Height
    End Sub

    Private Sub lstTextFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTextFile.SelectedIndexChanged
        Me.lstTextFile.Visible = False
    End Sub

    ''' <summary>
    ''' Returns True or False through an Integer. At most one prompt is shown, because of Exit For
    ''' after the first visible page. Cancel returns False with dState untouched. With no visible
    ''' page, nothing is asked and the result is True.
    ''' </summary>
    Private Function CloseDoc() As Integer
        Dim i As Integer

        For i = 0 To 3
            If dState(fIndex, i).Visible Then
                Dim Msg As String
                Dim Title As String
                Dim fTitle As String
                Dim Style As Integer
                Dim Response As Integer

                Title = "關閉文件夾"
                Select Case fIndex
                    Case 0
                        fTitle = "一"
                    Case 1
                        fTitle = "二"
                End Select
                Msg = "關閉文件夾" & fTitle & "會清除紙夾中所有的文件。"
                Msg = Msg & "您確定要關閉嗎？"
                Style = vbOKCancel + vbQuestion
                Response = MsgBox(Msg, Style, Title)
                If Response = vbCancel Then
                    CloseDoc = False
                    Exit Function
                End If
                Exit For
            End If
        Next i

        ' Only Visible and Caption are cleared here. The FormClosing handler clears FileID and
        ' FileName afterwards.
        For i = 0 To 3
            If dState(fIndex, i).Visible Then
                dState(fIndex, i).Visible = 0
                dState(fIndex, i).Caption = ""
            End If

        Next i

        CloseDoc = True
    End Function

    ''' <summary>
    ''' A double-click on any of the four pages does the same as the LookupTreeOrDoc menu item.
    ''' </summary>
    Private Sub RichTextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.DoubleClick, RichTextBox2.DoubleClick, RichTextBox3.DoubleClick, RichTextBox4.DoubleClick
        Call tbrDoc_Index2()
    End Sub

    Private Sub RichTextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.GotFocus, RichTextBox2.GotFocus, RichTextBox3.GotFocus, RichTextBox4.GotFocus

        Activate()
        ' SelectionFont is Nothing when the selection spans more than one font, so the size box is
        ' then left unchanged.
        If IsNothing(sender.SelectionFont) Then
        Else
            MDICDP.ddFontSize.Text = sender.SelectionFont.Size
        End If
    End Sub

    Private Sub tabDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabDoc.SelectedIndexChanged
        ' Updates the window's own page number and the shared dtIndex, then focuses that page's
        ' text box in the current folder dfIndex.
        tIndex = tabDoc.SelectedIndex
        dtIndex = tIndex
        If atxDoc(dfIndex, dtIndex) IsNot Nothing Then
            atxDoc(dfIndex, dtIndex).Select()
        End If
        Activate()
    End Sub

    Private Sub ContextMenuDoc_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuDoc.Opening
        ' The four editing commands are enabled only while AllowEdited is checked.
        Markup.Enabled = MDICDP.AllowEdited.Checked
        FixInsert.Enabled = MDICDP.AllowEdited.Checked
        FixDelete.Enabled = MDICDP.AllowEdited.Checked
        PasteText.Enabled = MDICDP.AllowEdited.Checked

        ' Retrieval is offered only when rtIndex is 0 or more.
        If rtIndex < 0 Then
            RetrievalTree.Enabled = False
        Else
            RetrievalTree.Enabled = True
        End If

        Activate()
    End Sub

    Private Sub LookupTreeOrDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LookupTreeOrDoc.Click
        Call tbrDoc_Index2()
    End Sub

    Private Sub Markup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Markup.Click
        ' Marks up from tfIndex and ttIndex into the current document folder and page.
        Call MarkupTree(tfIndex, ttIndex, dfIndex, dtIndex)
    End Sub

    Private Sub FixInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixInsert.Click
        Call AdjustMarkup(dfIndex, dtIndex, "Insert")
    End Sub

    Private Sub FixDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixDelete.Click
        Call AdjustMarkup(dfIndex, dtIndex, "Delete")
    End Sub

    Private Sub CopyText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyText.Click
        Dim tx As RichTextBox

        ' The menu's source control is treated as a RichTextBox. An empty selection is skipped
        ' because Clipboard.SetText does not accept an empty string.
        tx = ContextMenuDoc.SourceControl
        If tx.SelectedText <> "" Then
            Clipboard.SetText(tx.SelectedText)
        End If
    End Sub


    Private Sub PasteText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteText.Click
        Dim iData As IDataObject = Clipboard.GetDataObject()
        Dim tx As RichTextBox

        tx = ContextMenuDoc.SourceControl
        ' Nothing is pasted when the clipboard holds no Unicode text.
        If iData.GetDataPresent(DataFormats.UnicodeText) Then
            ' Moving the caret to the end of the selection makes the paste go after the selected
            ' text instead of replacing it. Only plain text is pasted, as Unicode, which keeps the
            ' Chinese characters that the ANSI Text format turns into ? under Mono.
            tx.SelectionStart = tx.SelectionStart + tx.SelectionLength
            tx.SelectionLength = 0
            tx.SelectedText = CType(iData.GetData(DataFormats.UnicodeText), String)
        End If
    End Sub
 
    Private Sub RichTextBox1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.SelectionChanged, RichTextBox2.SelectionChanged, RichTextBox3.SelectionChanged, RichTextBox4.SelectionChanged
        If sender.SelectionFont Is Nothing Then
        Else
            ' Unlike the GotFocus handler, this one rounds the size with CInt, which rounds halves
            ' to even. Example: 10.5 shows as 10 and 11.5 shows as 12.
            MDICDP.ddFontSize.Text = CInt(sender.SelectionFont.Size)
        End If
    End Sub

    Private Sub RetrievalTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetrievalTree.Click
        ' Only reachable when rtIndex is not negative, since the opening handler disables this
        ' item otherwise.
        Call RetrievalAllTree(rtIndex, dfIndex, dtIndex)
    End Sub
End Class
