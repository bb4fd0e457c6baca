' Keeps a catalog child window inside the MDI parent and keeps the parent's catalog menu item in
' step with whether the window is showing. On load it places the window and switches the menu item
' to its open state. It then fills the Window module's eight-slot option-button arrays, lists tree
' and document names from Database, and activates the tree and document folders with their first
' options checked. A user close hides the form instead of disposing it, so the same instance and
' its filled lists remain for the next time it is shown.
Partial Public Class frmCatalog
	Inherits System.Windows.Forms.Form

	Private Sub frmCatalog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' The menu item is reset to its closed state before the cancel check, so a hidden form is
		' also shown as closed in the menu.
		MDICDP.FileCatalogMenuItem.Tag = "關閉"
		MDICDP.FileCatalogMenuItem.Text = "開啟目錄夾"
		' Only closes started by the user are cancelled; other close reasons let the form close
		' for real.
		If e.CloseReason = CloseReason.UserClosing Then
			Me.Hide()
			e.Cancel = True
		End If
	End Sub

	Private Sub frmCatalog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		MdiParent = MDICDP

		Top = 30
		Left = 30

		MDICDP.FileCatalogMenuItem.Tag = "開啟"
		MDICDP.FileCatalogMenuItem.Text = "關閉目錄夾"

		' Slots 0–3 hold the first group's buttons and slots 4–7 hold the second group's, in the
		' same order in all four arrays.
		Window.optFdTree(0) = optFdTree1_1
		Window.optFdTree(1) = optFdTree1_2
		Window.optFdTree(2) = optFdTree1_3
		Window.optFdTree(3) = optFdTree1_4
		Window.optFdTree(4) = optFdTree2_1
		Window.optFdTree(5) = optFdTree2_2
		Window.optFdTree(6) = optFdTree2_3
		Window.optFdTree(7) = optFdTree2_4

		Window.optFdTree_Dic(0) = optFdTree1_1_Dic
		Window.optFdTree_Dic(1) = optFdTree1_2_Dic
		Window.optFdTree_Dic(2) = optFdTree1_3_Dic
		Window.optFdTree_Dic(3) = optFdTree1_4_Dic
		Window.optFdTree_Dic(4) = optFdTree2_1_Dic
		Window.optFdTree_Dic(5) = optFdTree2_2_Dic
		Window.optFdTree_Dic(6) = optFdTree2_3_Dic
		Window.optFdTree_Dic(7) = optFdTree2_4_Dic

		Window.optFdTree_Context(0) = optFdTree1_1_Context
		Window.optFdTree_Context(1) = optFdTree1_2_Context
		Window.optFdTree_Context(2) = optFdTree1_3_Context
		Window.optFdTree_Context(3) = optFdTree1_4_Context
		Window.optFdTree_Context(4) = optFdTree2_1_Context
		Window.optFdTree_Context(5) = optFdTree2_2_Context
		Window.optFdTree_Context(6) = optFdTree2_3_Context
		Window.optFdTree_Context(7) = optFdTree2_4_Context

		Window.optFdDoc(0) = optFdDoc1_1
		Window.optFdDoc(1) = optFdDoc1_2
		Window.optFdDoc(2) = optFdDoc1_3
		Window.optFdDoc(3) = optFdDoc1_4
		Window.optFdDoc(4) = optFdDoc2_1
		Window.optFdDoc(5) = optFdDoc2_2
		Window.optFdDoc(6) = optFdDoc2_3
		Window.optFdDoc(7) = optFdDoc2_4

		Database.ListTreeName(lstTree, 文章結構)
		Database.ListTreeName(lstDictionary, 字詞釋義)
		Database.ListTreeName(lstContext, 情境指涉)
		Database.ListTreeName(lstContextTemplate, 情境指涉範本)
		Database.ListDocName(lstDoc)

		Window.TreeFolder_Activate()

		' TreeFdOpt values 0–3 fall in the first group and select ctfIndex 0; for example, 5 falls
		' in the second group and gives 1.
		If Window.TreeFdOpt < 4 Then
			ctfIndex = 0
		Else
			ctfIndex = 1
		End If
		optFdTree1_1.Checked = True
		optFdTree1_1_Dic.Checked = True
		optFdTree1_1_Context.Checked = True

		Window.DocFolder_Activate()
		optFdDoc1_1.Checked = True

	End Sub

	Private Sub tabCat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCat.Click
		' A click moves tabCat back to 10,10 inside the form and brings the form to the front.
		tabCat.Left = 10
		tabCat.Top = 10
		Activate()
	End Sub

End Class
