' Designer-generated half of the partial form that declares its controls as fields and releases
' them on disposal. The fields cover a header panel with text boxes, labels and buttons, a tab
' control holding FarPoint spreadsheets and a tab strip, a splitter, and a context menu. The
' form's event code lives in the other half of the partial class and refers to these fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPaymentBatchChart
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Releases the container only on explicit disposal (disposing True) and only if it was
            ' created; a finalizer-path call passes False and skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form's cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the other partial half bind to these controls' events;
    ''' Friend exposes them within the assembly.
    ''' </summary>
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrtSet As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSex As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tabBatch As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sprYongsu As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Sheet views are separate fields per spread: three for sprYongsu, two for sprList, one for
    ''' sprList2.
    ''' </summary>
    Friend WithEvents sprYongsu_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprYongsu_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabYongsu As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents tabiSunap As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tabiHm As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tabiJin As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents sprYongsu_Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprList_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprList2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList2_발생내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctms As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Menu items of ctms are WithEvents so their Click handlers can be attached by Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents 계산내역삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 보증선납금삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 수납내역삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEndCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 영수증 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 진료비세부내역서 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Public and without an initializer, so it keeps the userRecord type's default value until
    ''' some code assigns it.
    ''' </summary>
    Public pUsrR As pelnodexVarSetup.clsVarSetup.userRecord
End Class
