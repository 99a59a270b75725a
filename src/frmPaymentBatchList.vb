' Designer-side partial of a form that declares its controls (buttons, check boxes, a date input,
' a progress bar, panels and a spreadsheet grid with one sheet) as WithEvents fields, so Handles
' clauses can bind to their events, and disposes the form's component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPaymentBatchList
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkNotNextYear As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Held as its own field beside sprList, so code can address this sheet view directly.
    ''' </summary>
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkTewonMinap As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnl As Panel
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base dispose runs even if disposing the components throws.
        Try
            ' A false flag means a finalizer call, where managed objects are left alone; the
            ' Nothing test covers a container that was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on so the base form does its own cleanup in both cases.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
