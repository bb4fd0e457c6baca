''' <summary>
''' Lays out and tracks two tree folders and two document folders, each with four tab slots, inside
''' the area whose size is held in valnevikWidth and valnevikHeight. SetTreePos and SetDocPos read
''' the open flags in tfState and dfState and restore every open folder to the normal state. They
''' then stack, cascade or tile the open folders by mode, with trees in the left share and documents
''' in the right. The Activate routines refresh the catalog option captions and enable its buttons
''' from the slot named by TreeFdOpt or DocFdOpt. The Get routines walk the same folder-by-tab grid
''' to find the slot showing an ID or a free slot, using -1 for none.
''' </summary>
Module Window
    Public Const HWND_TOP = 0
    Public Const HWND_BOTTOM = 1
    Public Const HWND_TOPMOST = -1
    Public Const HWND_NOTOPMOST = -2

    Public Const SWP_NOSIZE = &H1
    Public Const SWP_NOMOVE = &H2
    Public Const SWP_NOACTIVATE = &H10
    Public Const SWP_SHOWWINDOW = &H40
    ''' <summary>
    ''' Evaluates to 3, so SetWindowPos keeps the window's current size and place and changes only
    ''' its Z order relative to the hWndInsertAfter value, such as HWND_TOPMOST.
    ''' </summary>
    Public Const SWP_FLAGS = SWP_NOSIZE Or SWP_NOMOVE

    Declare Sub SetWindowPos Lib "User" (ByVal hWnd%, ByVal hWndInsertAfter%, ByVal X%, _
                 ByVal Y%, ByVal cx%, ByVal cy%, ByVal wFlags%)
    Declare Function SetParent% Lib "USER.EXE" (ByVal hWndChild%, ByVal hWndParent%)

    Public Const NORMAL = 0
    Public Const MINIMIZED = 1
    Public Const MAXIMIZED = 2

    Public Const MOUSE_DEFAULT = 0
    Public Const MOUSE_HOURGLASS = 11

    ''' <summary>
    ''' This is the share of valnevikWidth given to the tree column. Document windows take the remaining
    ''' 0.595.
    ''' </summary>
    Public Const TREE_PERCENT = 0.405
    ''' <summary>
    ''' Fraction of valnevikWidth by which the second folder is shifted right in cascade mode 2, so
    ''' a width of 1000 gives a shift of 30. TREE_HEIGHT_OFFSET shifts it down the same way, 40 for
    ''' a height of 800. SetDocPos uses both as well.
    ''' </summary>
    Public Const TREE_WIDTH_OFFSET = 0.03
    Public Const TREE_HEIGHT_OFFSET = 0.05

    ''' <summary>
    ''' Every bound computed in SetTreePos and SetDocPos is derived from these two values, so they
    ''' must hold the current size before either routine runs.
    ''' </summary>
    Public valnevikWidth As Integer    'MdiForm's Size
    Public valnevikHeight As Integer
    Public tabLeft As Integer
    Public tabTop As Integer
    Public tabWidth As Integer
    Public TabHeight As Integer

    Public atxLeft As Integer
    Public atxTop As Integer
    Public atxWidth As Integer
    Public atxHeight As Integer

    Public ArrangeMode As Integer

    Public Structure TreeWindowState
        Dim FolderOpened As Integer     '樹結構視窗連線
        Dim SearchOpened As Integer     '檢索功能視窗顯示
        Dim EditOpened As Integer       '樹節點編輯視窗顯示
        Dim ColorOpened As Integer      '色彩編輯視窗顯示
        Dim FixOpened As Integer        '視窗縮放視窗顯示
        Dim StepOpened As Integer       '定位器視窗顯示
        Dim DragDrop As Integer         '樹節點動作視窗顯示
    End Structure
    Public TreeWin As TreeWindowState   'tfState[]
    ''' <summary>
    ''' Selected tree slot from 0 to 7, encoded as folder * 4 + tab. TreeFolder_Activate decodes it
    ''' to decide which tab's visibility enables the extract buttons.
    ''' </summary>
    Public TreeFdOpt As Integer

    Public Structure DocWindowState
        Dim FolderOpened As Integer     '文件結構視窗連線
        Dim SearchOpened As Integer     '檢索功能視窗顯示
        Dim CompareOpened As Integer    '文件比較視窗顯示
        Dim FixOpened As Integer        '視窗縮放視窗顯示
        Dim LoadOpened As Integer       '自動讀入連結文件視窗顯示
        Dim LineOpened As Integer       '修訂線視窗顯示
    End Structure
    Public DocWin As DocWindowState  'dfState[]
    ''' <summary>
    ''' Selected document slot, encoded as folder * 4 + tab like TreeFdOpt and decoded the same way
    ''' in DocFolder_Activate.
    ''' </summary>
    Public DocFdOpt As Integer

    Public DocLoadID As Long
    Public DocReload As Integer

    ''' <summary>
    ''' Eight buttons, one per slot at index folder * 4 + tab, so slot 6 is folder 1, tab 2; the
    ''' _Dic and _Context arrays and optFdDoc use the same indexing.
    ''' </summary>
    Public optFdTree(7) As RadioButton

    Public optFdTree_Dic(7) As RadioButton

    Public optFdTree_Context(7) As RadioButton

    Public tlstTree(1, 3) As TreeView
    Public tlstTreeR(3) As TreeView
    Public optFdDoc(7) As RadioButton
    Public atxDoc(1, 3) As RichTextBox

    '設定知識結構視窗的位置
    Public Sub SetTreePos(ByVal Index As Integer, ByVal Mode As Integer)
        ' Counts the open tree folders and puts each open one back into the normal state, so the
        ' bounds set below apply to the shown window rather than to a minimized or maximized one.
        ' Index is read only when exactly one folder is open. With none open, or a mode outside 0
        ' to 3, nothing is repositioned.
        Dim i As Integer, OpenCount As Integer

        For i = 0 To 1
            If tfState(i).Opened Then
                If TreeFolder(i).WindowState <> FormWindowState.Normal Then
                    TreeFolder(i).WindowState = FormWindowState.Normal
                End If
                OpenCount = OpenCount + 1
            End If
        Next

        Select Case Mode
            ' Modes 0 and 1 stack: both folders get the same left share, 405 by 800 for a 1000 by
            ' 800 area. Folder 1 is brought to the front last, so it covers folder 0.
            Case 0, 1
                If OpenCount = 1 Then
                    TreeFolder(Index).Left = 0
                    TreeFolder(Index).Top = 0
                    TreeFolder(Index).Width = CInt(valnevikWidth * TREE_PERCENT)
                    TreeFolder(Index).Height = valnevikHeight
                    TreeFolder(Index).BringToFront()
                ElseIf OpenCount = 2 Then
                    TreeFolder(0).Left = 0
                    TreeFolder(0).Top = 0
                    TreeFolder(0).Width = CInt(valnevikWidth * TREE_PERCENT)
                    TreeFolder(0).Height = valnevikHeight
                    TreeFolder(0).BringToFront()
                    TreeFolder(1).Left = TreeFolder(0).Left
                    TreeFolder(1).Top = TreeFolder(0).Top
                    TreeFolder(1).Width = TreeFolder(0).Width
                    TreeFolder(1).Height = TreeFolder(0).Height
                    TreeFolder(1).BringToFront()
                End If
            ' Mode 2 cascades: folder 0 shrinks to 97% of the share and 95% of the height,
            ' CInt(392.85) = 393 by 760 for a 1000 by 800 area, and folder 1 takes the same size
            ' offset by 30 and 40.
            Case 2
                If OpenCount = 1 Then
                    TreeFolder(Index).Left = 0
                    TreeFolder(Index).Top = 0
                    TreeFolder(Index).Width = CInt(valnevikWidth * TREE_PERCENT)
                    TreeFolder(Index).Height = valnevikHeight
                    TreeFolder(Index).BringToFront()
                ElseIf OpenCount = 2 Then
                    TreeFolder(0).Left = 0
                    TreeFolder(0).Top = 0
                    TreeFolder(0).Width = CInt(valnevikWidth * TREE_PERCENT * 0.97)
                    TreeFolder(0).Height = CInt(valnevikHeight * 0.95)
                    TreeFolder(0).BringToFront()
                    TreeFolder(1).Left = CInt(valnevikWidth * TREE_WIDTH_OFFSET)
                    TreeFolder(1).Top = CInt(valnevikHeight * TREE_HEIGHT_OFFSET)
                    TreeFolder(1).Width = TreeFolder(0).Width
                    TreeFolder(1).Height = TreeFolder(0).Height
                    TreeFolder(1).BringToFront()
                End If
            ' Mode 3 tiles vertically: folder 0 takes the top half, 400 high for a height of 800,
            ' and folder 1 starts at 400 and is 4 shorter, 396.
            Case 3
                If OpenCount = 1 Then
                    TreeFolder(Index).Left = 0
                    TreeFolder(Index).Top = 0
                    TreeFolder(Index).Width = CInt(valnevikWidth * TREE_PERCENT)
                    TreeFolder(Index).Height = valnevikHeight
                    TreeFolder(Index).BringToFront()
                ElseIf OpenCount = 2 Then
                    TreeFolder(0).Left = 0
                    TreeFolder(0).Top = 0
                    TreeFolder(0).Width = CInt(valnevikWidth * TREE_PERCENT)
                    TreeFolder(0).Height = CInt(valnevikHeight / 2)
                    TreeFolder(0).BringToFront()
                    TreeFolder(1).Left = TreeFolder(0).Left
                    TreeFolder(1).Top = TreeFolder(0).Height
                    TreeFolder(1).Width = TreeFolder(0).Width
                    TreeFolder(1).Height = TreeFolder(0).Height - 4
                    TreeFolder(1).BringToFront()
                End If
        End Select
    End Sub

    '設定文件結構視窗的位置
    Public Sub SetDocPos(ByVal Index As Integer, ByVal Mode As Integer)
        ' Same counting and state restoring as SetTreePos, applied to the document folders; Index
        ' again matters only when one folder is open.
        Dim i As Integer, OpenCount As Integer

        For i = 0 To 1
            If dfState(i).Opened Then
                If DocFolder(i).WindowState <> FormWindowState.Normal Then
                    DocFolder(i).WindowState = FormWindowState.Normal
                End If
                OpenCount = OpenCount + 1
            End If
        Next

        Select Case Mode
            ' Mode 0 stacks both document folders in the right share, which starts where the tree
            ' share ends: left 405 and width 595 for a width of 1000.
            Case 0
                If OpenCount = 1 Then
                    DocFolder(Index).Left = CInt(valnevikWidth * TREE_PERCENT)
                    DocFolder(Index).Top = 0
                    DocFolder(Index).Width = CInt(valnevikWidth * 0.595)
                    DocFolder(Index).Height = valnevikHeight
                    DocFolder(Index).BringToFront()
                ElseIf OpenCount = 2 Then
                    DocFolder(0).Left = CInt(valnevikWidth * TREE_PERCENT)
                    DocFolder(0).Top = 0
                    DocFolder(0).Width = CInt(valnevikWidth * 0.595)
                    DocFolder(0).Height = valnevikHeight
                    DocFolder(0).BringToFront()
                    DocFolder(1).Left = DocFolder(0).Left
                    DocFolder(1).Top = DocFolder(0).Top
                    DocFolder(1).Width = DocFolder(0).Width
                    DocFolder(1).Height = DocFolder(0).Height
                    DocFolder(1).BringToFront()
                End If
            ' Modes 1 and 3 tile vertically. The half height uses integer division, so a height of
            ' 801 gives two folders 400 high, with folder 1 at top 400.
            Case 1, 3
                If OpenCount = 1 Then
                    DocFolder(Index).Left = CInt(valnevikWidth * TREE_PERCENT)
                    DocFolder(Index).Top = 0
                    DocFolder(Index).Width = CInt(valnevikWidth * 0.595)
                    DocFolder(Index).Height = valnevikHeight
                    DocFolder(Index).BringToFront()
                ElseIf OpenCount = 2 Then
                    DocFolder(0).Left = CInt(valnevikWidth * TREE_PERCENT)
                    DocFolder(0).Top = 0
                    DocFolder(0).Width = CInt(valnevikWidth * 0.595)
                    DocFolder(0).Height = valnevikHeight \ 2
                    DocFolder(0).BringToFront()
                    DocFolder(1).Left = DocFolder(0).Left
                    DocFolder(1).Top = DocFolder(0).Height
                    DocFolder(1).Width = DocFolder(0).Width
                    DocFolder(1).Height = DocFolder(0).Height
                    DocFolder(1).BringToFront()
                End If
            ' Mode 2 cascades: for a 1000 by 800 area, folder 0 is CInt(577.15 - 8) = 569 wide and
            ' 760 high at left 405, and folder 1 sits at 435, 40 and is 8 narrower, 561.
            Case 2
                If OpenCount = 1 Then
                    DocFolder(Index).Left = CInt(valnevikWidth * TREE_PERCENT)
                    DocFolder(Index).Top = 0
                    DocFolder(Index).Width = CInt(valnevikWidth * 0.595)
                    DocFolder(Index).Height = valnevikHeight
                    DocFolder(Index).BringToFront()
                ElseIf OpenCount = 2 Then
                    DocFolder(0).Left = CInt(valnevikWidth * TREE_PERCENT)
                    DocFolder(0).Top = 0
                    DocFolder(0).Width = CInt(valnevikWidth * 0.595 * 0.97 - 8)
                    DocFolder(0).Height = CInt(valnevikHeight * 0.95)
                    DocFolder(0).BringToFront()
                    DocFolder(1).Left = CInt(DocFolder(0).Left + valnevikWidth * TREE_WIDTH_OFFSET)
                    DocFolder(1).Top = CInt(DocFolder(0).Top + valnevikHeight * TREE_HEIGHT_OFFSET)
                    DocFolder(1).Width = DocFolder(0).Width - 8
                    DocFolder(1).Height = DocFolder(0).Height
                    DocFolder(1).BringToFront()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds the one-based tab prefix, so tab 0 becomes "1." and tab 3 becomes "4.".
    ''' </summary>
    Public Function TabCaption(ByVal dIndex As Integer) As String
        TabCaption = (dIndex + 1) & "."
    End Function

    '當選取一個知識結構視窗
    Public Sub TreeFolder_Activate()
        ' Captions every slot with its tab number followed by that tab's caption. It then enables
        ' the three extract buttons only when the selected slot's tab is visible.
        Dim i As Integer, j As Integer

        ' The three option sets of the catalog show the same eight slots.
        For i = 0 To 1
            For j = 0 To 3
                optFdTree(i * 4 + j).Text = TabCaption(j) & tState(i, j).Caption
                optFdTree_Dic(i * 4 + j).Text = optFdTree(i * 4 + j).Text
                optFdTree_Context(i * 4 + j).Text = optFdTree(i * 4 + j).Text
            Next
        Next

        ' As for documents, j is the folder and i the tab of the slot that TreeFdOpt names.
        If TreeFdOpt <= 3 Then j = 0 : i = TreeFdOpt
        If TreeFdOpt >= 4 Then j = 1 : i = TreeFdOpt - 4
        frmCatalog.cmdTreeExtract.Enabled = tState(j, i).Visible
        frmCatalog.cmdDicExtract.Enabled = tState(j, i).Visible
        frmCatalog.cmdContextExtract.Enabled = tState(j, i).Visible

    End Sub

    '當選取一個文件結構視窗
    Public Sub DocFolder_Activate()
        ' Document counterpart of TreeFolder_Activate that also ties the put button to the catalog
        ' list selection.
        Dim i As Integer, j As Integer

        For i = 0 To 1
            For j = 0 To 3
                optFdDoc(i * 4 + j).Text =
                        TabCaption(j) & dState(i, j).Caption
            Next
        Next

        ' SelectedIndex is -1 when no list entry is chosen, so putting a document needs a selected
        ' entry.
        If frmCatalog.lstDoc.SelectedIndex >= 0 Then
            frmCatalog.cmdDocPut.Enabled = True
        Else
            frmCatalog.cmdDocPut.Enabled = False
        End If

        ' Decodes DocFdOpt the same way: 2 gives folder 0, tab 2, and 6 gives folder 1, tab 2. The
        ' extract button then follows that tab's visibility.
        If DocFdOpt <= 3 Then j = 0 : i = DocFdOpt
        If DocFdOpt >= 4 Then j = 1 : i = DocFdOpt - 4
        If dState(j, i).Visible Then
            frmCatalog.cmdDocExtract.Enabled = True
        Else
            frmCatalog.cmdDocExtract.Enabled = False
        End If

    End Sub

    '離開cdp
    Public Sub MDIForm_QueryUnload()
        ' Reports through MDI_CLOSE rather than a return value. It is 0 when the user cancels at
        ' the prompt, and -1 when they confirm or when no tree or document is visible, in which
        ' case no prompt appears.
        Dim style As Integer, response As Integer, title As String

        If (Not NoTreeVisible() Or Not NoDocVisible()) Then
            style = MsgBoxStyle.OkCancel + MsgBoxStyle.Question
            response = MsgBox("知識結構夾或文件夾尚末關閉，" & "您確定要離開本系統嗎？", style, title)

            If response = vbCancel Then
                MDI_CLOSE = 0
            Else
                MDI_CLOSE = -1
            End If
        Else
            MDI_CLOSE = -1
        End If
    End Sub

    '取得文件視窗與文件夾號
    Public Sub GetDocFolderAndTab(ByVal DocId As Integer, ByRef DocFolder As Integer, ByRef DocTab As Integer)
        ' Searches folder 0 before folder 1 and each folder from tab 0 upward, looking only at
        ' visible tabs of opened folders, so the first match wins if an ID shows in more than one
        ' tab. With no match, both outputs are -1. Inside this routine the DocFolder parameter
        ' hides the outer DocFolder name used in SetDocPos.
        Dim i As Integer
        If dfState(0).Opened = True Then
            For i = 0 To 3
                If dState(0, i).Visible And dState(0, i).ID = DocId Then
                    DocFolder = 0 : DocTab = i
                    Exit Sub
                End If
            Next
        End If

        If dfState(1).Opened = True Then
            For i = 0 To 3
                If dState(1, i).Visible And dState(1, i).ID = DocId Then
                    DocFolder = 1 : DocTab = i
                    Exit Sub
                End If
            Next
        End If

        DocFolder = -1 : DocTab = -1

    End Sub

    '取得尚未關閉的文件視窗與文件夾號
    Public Sub GetFreeDocFolderAndTab(ByRef DocFolder As Integer, ByRef DocTab As Integer)
        ' Picks a slot for a new document based on which folders are open. With one folder open,
        ' it takes the first hidden tab there, or tab 0 of the closed folder when all four are
        ' visible. With neither open, it returns folder 0, tab 0.
        Dim i As Integer, j As Integer

        DocFolder = -1 : DocTab = -1

        If dfState(0).Opened = True And dfState(1).Opened = False Then
            For i = 0 To 3
                If dState(0, i).Visible = False Then
                    DocFolder = 0 : DocTab = i : Exit Sub
                End If
            Next

            If DocFolder = -1 Then
                DocFolder = 1 : DocTab = 0 : Exit Sub
            End If
        ElseIf dfState(0).Opened = False And dfState(1).Opened = True Then
            For i = 0 To 3
                If dState(1, i).Visible = False Then
                    DocFolder = 1 : DocTab = i : Exit Sub
                End If
            Next

            If DocFolder = -1 Then
                DocFolder = 0 : DocTab = 0 : Exit Sub
            End If
        ElseIf dfState(0).Opened = True And dfState(1).Opened = True Then
            ' With both folders open it takes the first hidden tab, scanning folder 0 first. If
            ' all eight tabs are visible, the loops find nothing and the -1 values set at the
            ' start are returned.
            For j = 0 To 1
                For i = 0 To 3
                    If dState(j, i).Visible = False Then
                        DocFolder = j : DocTab = i : Exit Sub
                    End If
                Next
            Next
        ElseIf dfState(0).Opened = False And dfState(1).Opened = False Then
            DocFolder = 0 : DocTab = 0 : Exit Sub
        End If
    End Sub

    '取得樹視窗與樹夾號
    Public Sub GetTreeFolderAndTab(ByVal TreeId As Integer, ByRef TreeFolder As Integer, ByRef TreeTab As Integer)
        ' Tree counterpart of GetDocFolderAndTab, with the same search order, first-match rule and
        ' -1 result; the TreeFolder parameter likewise hides the outer TreeFolder name.
        Dim i As Integer
        If tfState(0).Opened = True Then
            For i = 0 To 3
                If tState(0, i).Visible And tState(0, i).ID = TreeId Then
                    TreeFolder = 0 : TreeTab = i
                    Exit Sub
                End If
            Next
        End If

        If tfState(1).Opened = True Then
            For i = 0 To 3
                If tState(1, i).Visible And tState(1, i).ID = TreeId Then
                    TreeFolder = 1 : TreeTab = i
                    Exit Sub
                End If
            Next
        End If

        TreeFolder = -1 : TreeTab = -1
    End Sub

    '取得尚未關閉的樹視窗與樹夾號
    Public Sub GetFreeTreeFolderAndtab(ByRef TreeFolder As Integer, ByRef TreeTab As Integer)
        ' Same slot choice as GetFreeDocFolderAndTab, applied to tfState and tState. For example,
        ' with only folder 1 open and tabs 0 and 1 visible, it returns folder 1, tab 2.
        Dim i As Integer, j As Integer

        TreeFolder = -1 : TreeTab = -1

        If tfState(0).Opened = True And tfState(1).Opened = False Then
            For i = 0 To 3
                If tState(0, i).Visible = False Then
                    TreeFolder = 0 : TreeTab = i : Exit Sub
                End If
            Next

            If TreeFolder = -1 Then
                TreeFolder = 1 : TreeTab = 0 : Exit Sub
            End If
        ElseIf tfState(0).Opened = False And tfState(1).Opened = True Then
            For i = 0 To 3
                If tState(1, i).Visible = False Then
                    TreeFolder = 1 : TreeTab = i : Exit Sub
                End If
            Next

            If TreeFolder = -1 Then
                TreeFolder = 0 : TreeTab = 0 : Exit Sub
            End If
        ElseIf tfState(0).Opened = True And tfState(1).Opened = True Then
            ' Both folders open: scans folder 0 before folder 1, and if all eight tabs are
            ' visible, returns the -1 values set above.
            For j = 0 To 1
                For i = 0 To 3
                    If tState(j, i).Visible = False Then
                        TreeFolder = j : TreeTab = i : Exit Sub
                    End If
                Next
            Next
        ElseIf tfState(0).Opened = False And tfState(1).Opened = False Then
            TreeFolder = 0 : TreeTab = 0 : Exit Sub
        End If
    End Sub

End Module
