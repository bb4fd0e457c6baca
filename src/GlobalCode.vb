' Holds the program's shared state as public module variables that any form can read or write:
' folder form arrays with their Opened flags, per-folder and per-tab document and tree records,
' markup and link tables, and folder/tab index lists. Win32 declarations give access to INI
' profile values, and the constants match message-box styles, key codes and system colour indices.
' The state arrays have 2 by 4 slots, and both visibility checks loop over exactly that range.
' Resizing the arrays therefore means changing those loop bounds as well.
Imports Microsoft.VisualBasic.PowerPacks

Imports System.Data.OleDb
Imports System.Data.Odbc


Module GlobalCode

    ''' <summary>
    ''' Reads an ANSI profile string into lpretrunedstring, so the caller must pass a string that is
    ''' already nSize characters long (for example Space(256) with 256). The return value is the
    ''' number of characters copied, and lpdefault is used when the key is absent.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" ( _
        ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
        ByVal lpdefault As String, _
        ByVal lpretrunedstring As String, _
        ByVal nSize As Integer, _
        ByVal lpFilename As String) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" ( _
        ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFilename As String) As Integer
    ''' <summary>
    ''' Returns nDefault when the key is missing from the section.
    ''' </summary>
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" ( _
        ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
        ByVal nDefault As Integer, _
        ByVal lpFileName As String) As Integer

    Public Declare Function GetSysColor Lib "User" (ByVal nIndex As Integer) As Long

    ''' <summary>
    ''' Common Folder Variables
    ''' </summary>
    Public ValnevikDocuments As String
    Public ValnevikDbFile As String

    ''' <summary>
    ''' DocFolder States
    ''' </summary>
    Public DocFolder(1) As frmDoc
    Public dfState(1) As DocFolderState

    Public dfIndex As Integer

    ''' <summary>
    ''' Doc States
    ''' </summary>
    Public dState(1, 3) As DocState

    Public dtIndex As Integer

    Structure DocFolderState
        Dim Opened As Integer
    End Structure

    Structure DocState
        Dim Visible As Integer  'TRUE/FALSE
        Dim ID As Integer       '文件ID
        Dim Caption As String   '文件題目
        Dim TreeLink As Integer '檔案對應之樹結構索引
        Dim DoubleByte As Integer '是否為雙字元
        Dim StructFile As String  '結構檔檔名
        Dim TextMode As Integer '編輯方式，FILE_TEXT or STRING_TEXT
        Dim TextState As Integer        '已建立檔案狀態
        Dim FileID As Long              '檔案對應的檔案編號
        Dim FileName As String          '檔案名稱
        Dim FontName As String          '字型名稱
        Dim FontSize As Integer         '字型大小
        Dim LineSpace As Integer        '行間
        Dim StartPos As Integer        '全文起點位置
        Dim EndPos As Integer           '全文終點位置
        Dim Offset As Integer          '段落起點與全文起點的位移量
    End Structure

    Public Const TEXT_FILE As Integer = 0
    Public Const TEXT_STRING As Integer = 1

    Public Doc As DocState

    ''' <summary>
    ''' TreeFolder States
    ''' </summary>
    Public TreeFolder(1) As frmTree
    Public tfState(1) As TreeFolderState

    Public tfIndex As Integer

    ''' <summary>
    ''' Tree 別
    ''' </summary>
    Public tState(1, 3) As TreeState
    Public cState(3) As TreeState

    Public ttIndex As Integer
    Public rtIndex As Integer

    Structure TreeFolderState
        Dim Opened As Integer       '資料夾是否已開啟
    End Structure

    Structure TreeState
        Dim Visible As Boolean      'TRUE/FALSE 是否已開啟
        Dim ID As Integer           'Tree類別ID
        Dim Caption As String       'Tree類別標題
        Dim MaxNodeID As String     'Tree節點最大號碼
        Dim Style As Integer        '顯示模式 TREE_STYLE or BROWSE_STYLE
    End Structure

    ''' <summary>
    ''' 連結標題內容
    ''' </summary>
    Public Const 文件 = 0
    Public Const 文章結構 = 1
    Public Const 字詞釋義 = 2
    Public Const 情境指涉 = 3
    Public Const 情境指涉範本 = 4

    Public Tree As TreeState
    Public Dictionary As TreeState
    Public Context As TreeState
    Public ContextTemplate As TreeState
    Public Cat As TreeState

    Public Const FOLDER_CAT = 0
    Public Const FOLDER_DOC = 1
    Public Const FOLDER_TREE = 2

    Public Const STRUCT_TYPE = 0
    Public Const TEXT_TYPE = 1
    Public Const LINK_TYPE = 2
    Public Const SYSTEM_TYPE = 3
    Public Const STRUCT_TREE_TYPE = 4   '可能用到
    Public Const STRUCT_DOC_TYPE = 5    '可能用到

    Public LinkStructFile As String

    ''' <summary>
    ''' 連結種類
    ''' </summary>
    Class ItemData
        Public ItemText As String
        Public ItemId As Integer

        ''' <summary>
        ''' ItemId is passed as a String and converted to Integer on assignment, so a non-numeric
        ''' argument throws InvalidCastException when the object is constructed.
        ''' </summary>
        Public Sub New(ByVal ItemText As String, ByVal ItemId As String)
            Me.ItemText = ItemText
            Me.ItemId = ItemId
        End Sub
        ''' <summary>
        ''' List and combo boxes display an item through ToString, so an ItemData shows its ItemText
        ''' while ItemId stays attached to the entry.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Me.ItemText
        End Function
    End Class


    ''' <summary>
    ''' 連結暫存
    ''' </summary>
    Public TreeLinkDocID As Long
    Public DocLinkTreeID As Long
    Public TreeReflected As Integer
    Public DocReflected As Integer


    ''' <summary>
    ''' frmDoc Page Markup States
    ''' </summary>
    Structure MarkupState
        Dim TreeID As Long
        Dim NodeID As Long
        Dim DocID As Long
        Dim StartID As Long
        Dim EndID As Long
        Dim StartPos As Long
        Dim EndPos As Long
    End Structure

    Public OrgMarkup As MarkupState
    Public FixMarkup As MarkupState

    ''' <summary>
    ''' tdLink and pMarkup share the same 8 by 8 shape, so one index pair from 0 to 7 addresses a
    ''' link flag and its markup record together.
    ''' </summary>
    Public tdLink(7, 7) As Integer       '0表示未連結，1表示已連結
    Public pMarkup(7, 7) As MarkupState

    ''' <summary>
    ''' Pairs a folder index with a tab index. The four lists below collect such pairs, and because
    ''' List allows duplicates, the same pair can appear more than once.
    ''' </summary>
    Public Class MkIndex
        Public ifolder As Integer
        Public itab As Integer
        Sub New(ByVal ifolder As Integer, ByVal itab As Integer)
            Me.ifolder = ifolder
            Me.itab = itab
        End Sub
    End Class

    Public MkTree As New List(Of MkIndex)
    Public UMkTree As New List(Of MkIndex)
    Public MkDoc As New List(Of MkIndex)
    Public UMkDoc As New List(Of MkIndex)

    ''' <summary>
    ''' Style flags are added together; for example, MB_YESNO + MB_ICONQUESTION = 36 gives Yes and
    ''' No buttons with a question icon.
    ''' </summary>
    Public Const MB_OK = 0
    Public Const MB_OKCANCEL = 1
    Public Const MB_YESNO = 4
    Public Const MB_ICONQUESTION = 32
    Public Const MB_ICONEXCLAMATION = 48

    Public Const IDOK = 1
    Public Const IDCANCEL = 2
    Public Const IDYES = 6
    Public Const IDNO = 7

    'Define ASCII Key Code
    Public Const SHIFT_MASK = 1
    ''' <summary>
    ''' Modifier bits combine, so Shift plus Ctrl gives 3, and (Shift And CTRL_MASK) &lt;&gt; 0
    ''' detects Ctrl.
    ''' </summary>
    Public Const CTRL_MASK = 2
    ''' <summary>
    ''' These are Windows virtual-key codes for Page Up, Page Down, End, Home and the arrow keys.
    ''' KEY_PLUS and KEY_MINUS are the character codes of + and -.
    ''' </summary>
    Public Const KEY_PRIOR = &H21
    Public Const KEY_NEXT = &H22
    Public Const KEY_END = &H23
    Public Const KEY_HOME = &H24
    Public Const KEY_LEFT = &H25
    Public Const KEY_UP = &H26
    Public Const KEY_RIGHT = &H27
    Public Const KEY_DOWN = &H28
    Public Const KEY_PLUS = &H2B
    Public Const KEY_MINUS = &H2D

    'Check/Uncheck
    Public Const Unchecked = 0
    Public Const Checked = 1

    'Define Common Color
    Public Const BLACK = 0
    Public Const BLUE = 1
    Public Const RED = 4
    Public Const WHITE = 7

    'Define color
    Public Const CC_RGBINIT = &H1
    Public Const COLOR_HIGHLIGHT = 13
    Public Const COLOR_HIGHLIGHTTEXT = 14

    Public MDI_CLOSE As Integer

    ''' <summary>
    ''' Calls the tree folder activation on Window first and the document folder activation second.
    ''' </summary>
    Sub UpdateFolderStatus()
        Window.TreeFolder_Activate()
        Window.DocFolder_Activate()
    End Sub

    ''' <summary>
    ''' Scans every folder 0 to 1 and tab 0 to 3 and returns False at the first visible entry. When
    ''' all eight entries keep their default of False, every check fails and the function returns
    ''' True.
    ''' </summary>
    Function NoTreeVisible() As Boolean
        For i = 0 To 1
            For j = 0 To 3
                If tState(i, j).Visible Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Performs the same scan over dState, where Visible is an Integer, so any nonzero value such
    ''' as 1 or -1 counts as visible.
    ''' </summary>
    Function NoDocVisible()
        For i = 0 To 1
            For j = 0 To 3
                If dState(i, j).Visible Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

End Module
