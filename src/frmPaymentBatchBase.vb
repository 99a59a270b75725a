' Designer-generated partial half of an OfficeForm that declares its controls: text boxes, labels,
' a check box, three FarPoint spread grids with their sheets, and a context menu with three items.
' Dispose releases the designer's component container only on an explicit dispose with a
' non-Nothing container. It then always passes the call on to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPaymentBatchBase
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' When disposing is False, managed components are left alone; the container is Nothing
            ' if the designer created no components.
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
    ''' WithEvents lets handlers declared with Handles clauses attach to these controls, and Friend
    ''' exposes them across the assembly.
    ''' </summary>
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDcCare As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprInfo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInfo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtSex As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtBsCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtIbYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprChart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprChart_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 선택추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 이전입원수납 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDay As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprBohoja As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBohoja_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Public field, so the code that creates the form can assign the user record directly.
    ''' </summary>
    Public pUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Starts as False until assigned.
    ''' </summary>
    Private FormLoadChk As Boolean

End Class
