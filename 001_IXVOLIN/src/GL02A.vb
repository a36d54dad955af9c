' GL02A is a designer-generated partial Windows Forms class that only declares the form's controls
' and two state fields, and releases its component container on disposal. Each entry row is keyed
' by a numeric suffix. Fifteen account lookup boxes are declared. Rows 11, 12, 13 and 15 also get
' DevExpress text editors for account name, amount, Sec, Weight and DRCR. A popup-based
' transaction search and a two-page tab control holding a Crystal Reports viewer complete the
' field set, and the constructor builds everything through InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GL02A
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The digits at the end of each name give the entry row, so every editor ending in 11 belongs
    ''' to the same row. All of these fields stay Nothing until InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents TbxAccName11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAmount13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAmount12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAmount11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxSec13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxSec12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxSec11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxWeight13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxWeight12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxWeight11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxDRCR13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxDRCR12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxDRCR11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TbxAccName15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAmount15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxSec15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxWeight15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxDRCR15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1_Last As System.Windows.Forms.Label
    ''' <summary>
    ''' There is one search-enabled account box per row, numbered 1 to 15. Their declaration order
    ''' here has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents LueACNo15 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo10 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo5 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo14 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo9 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo4 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo13 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo8 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo3 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo12 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo7 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo2 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo11 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo6 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents LueACNo1 As IXVOLIN.TextBoxWithSearch
    Friend WithEvents TbxPriorText As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TbxDay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields together make up the transaction search: a popup container, a grid with its
    ''' view and two columns, a popup edit and a button.
    ''' </summary>
    Friend WithEvents PopSearchLast As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents GridSearch As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSearch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TbxTRANS_NO_LAST As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents BtnSearchLast As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The tab control's two pages and the Crystal Reports viewer are declared here as plain
    ''' fields.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    ''' <summary>
    ''' This is a class-level Dim, so it is private to the form and each instance starts at 0.
    ''' </summary>
    Dim SelectedBook As Integer = 0
    ''' <summary>
    ''' This field is public, so code outside the form can read or set it. It starts as an empty
    ''' string.
    ''' </summary>
    Public FormMode As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field is Nothing until
    ''' it is assigned there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit dispose, when disposing is True, and
            ' only if a container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
