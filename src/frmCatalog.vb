Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCatalog
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields only declare controls and are Nothing until something assigns a control to
    ''' them. Because they are WithEvents, assigning a new control moves any Handles-bound event
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents lblRenameDicName As System.Windows.Forms.Label
    Friend WithEvents txtDicName_SubDicRename As System.Windows.Forms.TextBox
    Friend WithEvents lblDicName_SubDicRename As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage shows only the controls added to its Controls collection, so declaring the Delete
    ''' page and its fields here does not place anything on it.
    ''' </summary>
    Friend WithEvents tabSubDic_Delete As System.Windows.Forms.TabPage
    Friend WithEvents txtDeleteDicComment As System.Windows.Forms.TextBox
    Friend WithEvents cmdDeleteDictionary As System.Windows.Forms.Button
    Friend WithEvents txtDicName_SubDicDelete As System.Windows.Forms.TextBox
    Friend WithEvents lblDicName_SubDicDelete As System.Windows.Forms.Label

    ''' <summary>
    ''' Friend access means any code in the same assembly can read these controls or replace them,
    ''' not only this form.
    ''' </summary>
    Friend WithEvents tabContextList As System.Windows.Forms.TabControl
    Friend WithEvents tabContextName As System.Windows.Forms.TabPage
    Friend WithEvents lstContext As System.Windows.Forms.ListBox
    Friend WithEvents tabContextTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabSubContext As System.Windows.Forms.TabControl
    Friend WithEvents tabSubContext_TreeFolder As System.Windows.Forms.TabPage
    Friend WithEvents lblFdTree2_Context As System.Windows.Forms.Label
    Friend WithEvents lblFdTree1_Context As System.Windows.Forms.Label
    ''' <summary>
    ''' The same container rule applies to the context folder options. optFdTree2_*_Context and
    ''' optFdTree1_*_Context must each sit in their own container to stay independent of one
    ''' another.
    ''' </summary>
    Friend WithEvents optFdTree2_4_Context As System.Windows.Forms.RadioButton
    Friend WithEvents optFdTree2_3_Context As System.Windows.Forms.RadioButton
    Friend WithEvents optFdTree2_2_Context As System.Windows.Forms.RadioButton
    Friend WithEvents optFdTree2_1_Context As System.Windows.Forms.RadioButton
    Friend WithEvents picFdTree2_Context As System.Windows.Forms.PictureBox
    Friend WithEvents cmdContextExtract As System.Windows.Forms.Button
    Friend WithEvents cmdContextPut As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms unticks a RadioButton only when another one in the same parent container is
    ''' checked. That is why this group of four has to sit apart from the optFdTree2 group to keep
    ''' its own checked state.
    ''' </summary>
    Friend WithEvents optFdTree1_4_Context As System.Windows.Forms.RadioButton
    Friend WithEvents optFdTree1_3_Context As System.Windows.Forms.RadioButton
    Friend WithEvents optFdTree1_2_Context As System.Windows.Forms.RadioButton
    Friend WithEvents optFdTree1_1_Context As System.Windows.Forms.RadioButton
    Friend WithEvents picFdTree1_Context As System.Windows.Forms.PictureBox
    Friend WithEvents tabSubContext_Add As System.Windows.Forms.TabPage
    Friend WithEvents cmdAddContext As System.Windows.Forms.Button
    Friend WithEvents txtAddContextName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddContextName As System.Windows.Forms.Label
    ''' <summary>
    ''' Each sub-tab has its own context-name TextBox, and each keeps its own Text. Setting one does
    ''' not update the others, so each one must be filled separately.
    ''' </summary>
    Friend WithEvents txtContextName_SubContextAdd As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName_SubContextAdd As System.Windows.Forms.Label
    Friend WithEvents tabSubContext_Link As System.Windows.Forms.TabPage
    Friend WithEvents txtContextName_SubContextLink As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName_SubContextLink As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteDocLink_Context As System.Windows.Forms.Button
    Friend WithEvents lstContextLinkDoc As System.Windows.Forms.ListBox
    Friend WithEvents lblDocName_SubContextLink As System.Windows.Forms.Label
    Friend WithEvents tabSubContext_Rename As System.Windows.Forms.TabPage
    Friend WithEvents cmdRenameContext As System.Windows.Forms.Button
    Friend WithEvents txtRenameContextName As System.Windows.Forms.TextBox
    Friend WithEvents lblRenameContextName As System.Windows.Forms.Label
    Friend WithEvents txtContextName_SubContextRename As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName_SubContextRename As System.Windows.Forms.Label
    Friend WithEvents tabSubContext_Delete As System.Windows.Forms.TabPage
    Friend WithEvents txtDeleteContextComment As System.Windows.Forms.TextBox
    Friend WithEvents cmdDeleteContext As System.Windows.Forms.Button
    Friend WithEvents txtContextName_SubContextDelete As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName_SubContextDelete As System.Windows.Forms.Label
    Friend WithEvents lstContextTemplate As System.Windows.Forms.ListBox
    Friend WithEvents txtContextName_SubContextTemplateAdd As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName_SubContextTemplateAdd As System.Windows.Forms.Label
    Friend WithEvents txtContextName_SubContextTemplateLink As System.Windows.Forms.TextBox
    Friend WithEvents lblContextName_SubContextTemplateLink As System.Windows.Forms.Label
    Friend WithEvents lstContextLink As System.Windows.Forms.ListBox

    ''' <summary>
    ''' These four Public fields start at 0 on every new frmCatalog instance and have no range
    ''' check. Any code holding a reference to the form can write any Integer to them, negative
    ''' values included. Check every place that reads or writes them before assuming what 0 means.
    ''' </summary>
    Public ctfIndex As Integer
    ''' <summary>
    ''' These are plain fields, not properties. Writing to them raises no change event, so the form
    ''' gets no notice when other code sets a new value.
    ''' </summary>
    Public cttIndex As Integer
    Public cdfIndex As Integer
    Public cdtIndex As Integer

End Class
