''' <summary>
''' Lets the user pick one of four arrangement layouts, numbered 0 to 3, and saves the choice to
''' Window.ArrangeMode. Load reads the current value into Mode and highlights its preview. Clicking
''' a preview moves the highlight and updates Mode. OK writes Mode back, while Cancel closes without
''' saving.
''' </summary>
Public Class frmArrange
    Dim Mode As Integer

    Private Sub frmArrange_Load(sender As Object, e As EventArgs) Handles Me.Load
        CenterToParent()
        ' Mode is set before the Select, so a stored value outside 0 to 3 matches no case and
        ' shows no border, yet it is written back unchanged if OK is pressed.
        Mode = Window.ArrangeMode
        Select Case Mode
            Case 0
                picArrange1_Click(picArrange1, New System.EventArgs())
            Case 1
                picArrange2_Click(picArrange2, New System.EventArgs())
            Case 2
                picArrange3_Click(picArrange3, New System.EventArgs())
            Case 3
                picArrange4_Click(picArrange4, New System.EventArgs())
        End Select
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Window.ArrangeMode = Mode
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler also takes clicks on the first preview's rectangles and labels, so clicking
    ''' anywhere on that preview selects it. The three handlers below repeat the same pattern for
    ''' layouts 1 to 3, each showing only its own border.
    ''' </summary>
    Private Sub picArrange1_Click(sender As Object, e As EventArgs) Handles picArrange1.Click, DocRect1.Click, TreeRect1.Click, lblTree1.Click, lblDoc1.Click
        Me.BorArrange1.Visible = True
        Me.BorArrange2.Visible = False
        Me.BorArrange3.Visible = False
        Me.BorArrange4.Visible = False
        Mode = 0
    End Sub

    Private Sub picArrange2_Click(sender As Object, e As EventArgs) Handles picArrange2.Click, TreeRect2.Click, DocRect2_1.Click, DocRect2_2.Click, lblTree2.Click, lblDoc2.Click
        Me.BorArrange1.Visible = False
        Me.BorArrange2.Visible = True
        Me.BorArrange3.Visible = False
        Me.BorArrange4.Visible = False
        Mode = 1
    End Sub

    Private Sub picArrange3_Click(sender As Object, e As EventArgs) Handles picArrange3.Click, TreeRect3_1.Click, lblTree3.Click, TreeRect3_2.Click, DocRect3_2.Click, DocRect3_1.Click, lblDoc3.Click
        Me.BorArrange1.Visible = False
        Me.BorArrange2.Visible = False
        Me.BorArrange3.Visible = True
        Me.BorArrange4.Visible = False
        Mode = 2
    End Sub

    Private Sub picArrange4_Click(sender As Object, e As EventArgs) Handles picArrange4.Click, TreeRect4_2.Click, DocRect4_1.Click, DocRect4_2.Click, TreeRect4_1.Click, lblDoc4.Click, lblTree4.Click
        Me.BorArrange1.Visible = False
        Me.BorArrange2.Visible = False
        Me.BorArrange3.Visible = False
        Me.BorArrange4.Visible = True
        Mode = 3
    End Sub
End Class
