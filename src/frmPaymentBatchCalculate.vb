' Declares the designer-generated half of a DotNetBar office form: its disposal and the controls
' it holds, among them toolbar buttons, check boxes, a date input, a progress bar, a FarPoint
' spread grid and a context menu of items. It also holds a Boolean flag and a public user record.
Imports pelnodexCalculateStructure.clsCalculateStructure

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers be bound to these fields with Handles clauses.
    ''' </summary>
    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCalculate As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents pnlTop2 As Panel
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkInitial As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkReCalculate As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkTewon As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkAll As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' This sheet view belongs to sprList and carries its rows and columns.
    ''' </summary>
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The items below are entries of this context menu, with separators splitting them into
    ''' groups.
    ''' </summary>
    Friend WithEvents ctms As ContextMenuStrip
    Friend WithEvents 진료비계산 As ToolStripMenuItem
    Friend WithEvents 환자별계산 As ToolStripMenuItem
    Friend WithEvents 진료비계산취소 As ToolStripMenuItem
    Friend WithEvents 환자별내역 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 전체체크 As ToolStripMenuItem
    Friend WithEvents 전체체크취소 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 선택체크 As ToolStripMenuItem
    Friend WithEvents 선택체크취소 As ToolStripMenuItem
    Friend WithEvents 계산내역수정 As ToolStripMenuItem
    Friend WithEvents 계산내역수정Sep As ToolStripSeparator
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkYear As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonX

    ''' <summary>
    ''' A class-level Dim is Private and starts as False.
    ''' </summary>
    Dim nChecked As Boolean
    ''' <summary>
    ''' As a Public field, code outside the form can assign this record directly.
    ''' </summary>
    Public pUsrR As pelnodexVarSetup.clsVarSetup.userRecord
End Class
