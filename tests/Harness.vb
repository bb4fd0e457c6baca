Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Office.Interop.Access.Dao

''' <summary>
''' Runs the program in the test's process as a user runs it: a data folder holding a copy of the
''' template database, MDICDP started on a thread of its own, and each modal box answered here.
''' </summary>
Module Harness
    ''' <summary>
    ''' The program as built, with its template database.
    ''' </summary>
    Public ReadOnly ProgramFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "program")
    Public ReadOnly DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "VALNEVIK 檔案")

    ''' <summary>
    ''' The text of each message box shown, in order.
    ''' </summary>
    Public Boxes As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private main As MDICDP

    ''' <summary>
    ''' Runs the body with the program started on a database that the seed statements fill first,
    ''' then exits the program, answering OK to what it asks then.
    ''' </summary>
    Sub Run(ByVal body As Action, ByVal ParamArray seed() As String)
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     Start(seed)
                                     body()
                                 Catch ex As Exception
                                     failure = ex
                                 Finally
                                     answers.Clear()
                                     If main IsNot Nothing AndAlso Not main.IsDisposed Then main.Close()
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Start(ByVal seed() As String)
        ' What a new process starts with: the modules' state as first declared.
        For Each m In {GetType(GlobalCode), GetType(Window), GetType(Database)}
            For Each f In m.GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
                If f.IsLiteral OrElse f.IsInitOnly Then Continue For
                Dim v = f.GetValue(Nothing)
                If TypeOf v Is Array Then
                    Dim a = DirectCast(v, Array)
                    f.SetValue(Nothing, Array.CreateInstance(f.FieldType.GetElementType(), Enumerable.Range(0, a.Rank).Select(Function(d) a.GetLength(d)).ToArray()))
                ElseIf TypeOf v Is IList Then
                    DirectCast(v, IList).Clear()
                Else
                    f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
                End If
            Next
        Next
        Boxes.Clear()
        answers.Clear()

        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Directory.CreateDirectory(DataFolder)
        Dim file = Path.Combine(DataFolder, "valnevik.accdb")
        IO.File.Copy(Path.Combine(ProgramFolder, "valnevik.accdb"), file)
        If seed.Length > 0 Then
            Dim db = New DBEngine().OpenDatabase(file)
            For Each statement In seed
                db.Execute(statement)
            Next
            db.Close()
        End If

        Dim responder As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler responder.Tick, AddressOf Respond
        responder.Start()
        main = MDICDP
        main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Hands each modal form shown to the next answer queued, or presses its OK.
    ''' </summary>
    Private Sub Respond(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then Boxes.Add(CStr(text.GetValue(f)))
            If answers.Count > 0 Then answers.Dequeue()(f) Else Press(f, "OK")
            Exit For
        Next
    End Sub

    Sub Press(ByVal f As Form, ByVal button As String)
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Sub

    ''' <summary>
    ''' The buttons that the next message boxes are answered with.
    ''' </summary>
    Sub Answer(ByVal ParamArray buttons() As String)
        For Each b In buttons
            answers.Enqueue(Sub(f) Press(f, b))
        Next
    End Sub

    ''' <summary>
    ''' What to do with the next modal form.
    ''' </summary>
    Sub OnDialog(ByVal handler As Action(Of Form))
        answers.Enqueue(handler)
    End Sub

    ''' <summary>
    ''' A click on a button or a menu item, with the messages it leaves handled as the program's loop would.
    ''' </summary>
    Sub Click(ByVal item As Object)
        item.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Brings a tab page to the front, with the pages that hold it.
    ''' </summary>
    Sub Open(ByVal page As TabPage)
        Dim c As Control = page.Parent
        While c IsNot Nothing AndAlso Not TypeOf c Is TabPage
            c = c.Parent
        End While
        If c IsNot Nothing Then Open(DirectCast(c, TabPage))
        DirectCast(page.Parent, TabControl).SelectedTab = page
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A click of the left button at a point of a control, as the mouse gives it.
    ''' </summary>
    Sub MouseClick(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Sub DoubleClick(ByVal c As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A click on an item of a control's context menu, opened by a right click on the control.
    ''' </summary>
    Sub MenuClick(ByVal owner As Control, ByVal item As ToolStripItem)
        Dim rightButtonUp = Message.Create(owner.Handle, &H205, IntPtr.Zero, New IntPtr(&H10001))
        owner.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(owner, {rightButtonUp})
        Click(item)
        owner.ContextMenuStrip.Close()
    End Sub

    Sub DoubleClick(ByVal node As TreeNode)
        node.TreeView.SelectedNode = node
        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(node.TreeView, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The column v of each row that the SQL gives, from the program's open database.
    ''' </summary>
    Function Column(ByVal sql As String) As List(Of String)
        Dim found As New List(Of String)
        Dim rs = dbVALNEVIK.OpenRecordset(sql)
        While Not rs.EOF
            found.Add(CStr(rs.Fields("v").Value))
            rs.MoveNext()
        End While
        rs.Close()
        Return found
    End Function

    Sub WriteText(ByVal name As String, ByVal text As String)
        IO.File.WriteAllText(Path.Combine(DataFolder, name), text)
    End Sub

    Function ReadText(ByVal name As String) As String
        Return IO.File.ReadAllText(Path.Combine(DataFolder, name))
    End Function

    Function Texts(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    Function Texts(ByVal nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function
End Module
