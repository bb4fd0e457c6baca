''' <summary>
''' Shows an exclamation message box saying that a named item already exists, with one routine per
''' kind of item. Each routine puts the given name in brackets inside a fixed message, adds a fixed
''' title, and passes MB_ICONEXCLAMATION (48) from GlobalCode as the style.
''' </summary>
Module ErrorMessage
    Sub TreeExistError(ByVal TreeName As String)
        Dim mText As String, mTitle As String, mStyle As Integer
        mTitle = "知識結構已存在"
        mText = "知識結構【" & TreeName & "】已存在"
        mStyle = MB_ICONEXCLAMATION
        MsgBox(mText, mStyle, mTitle)
    End Sub
    Sub DocExistError(ByVal DocName As String)
        Dim mText As String, mTitle As String, mStyle As Integer
        mTitle = "文件已存在"
        mText = "文件【" & DocName & "】已存在"
        mStyle = MB_ICONEXCLAMATION
        MsgBox(mText, mStyle, mTitle)
    End Sub
    Sub TextExistError(ByVal txtName As String)
        Dim mText As String, mTitle As String, mStyle As Integer
        mTitle = "文字檔案已存在"
        mText = "文字檔案【" & txtName & "】已存在"
        mStyle = MB_ICONEXCLAMATION
        MsgBox(mText, mStyle, mTitle)
    End Sub

End Module
