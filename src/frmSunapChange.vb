' Designer-generated half of an Office-style DotNetBar form that declares its controls (two tab
' controls, one holding a text box and one a FarPoint spread grid, a bank group box with labels,
' text box, combo box and date pickers, and a checkbox item) plus fields for a calculation record,
' a change flag and a bill record.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSunapChange
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the other partial half bind to these controls, and
    ''' assigning a new instance to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents NewPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SuperTabControl4 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents txtChamgoA As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControl3 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sprAfter As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAfter_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents grpBank As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPerson As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbBank As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents SunapDatePicker As DateTimePicker
    Friend WithEvents dtpBankDate As DateTimePicker
    Friend WithEvents chkCardManual As DevComponents.DotNetBar.CheckBoxItem

    ''' <summary>
    ''' Declared with Dim at class level, so it is private to this form.
    ''' </summary>
    Dim _originalRecord As pelnodexCalculateStructure.clsCalculateStructure.snRecord
    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Dim kumakChange As Boolean

    ''' <summary>
    ''' Friend, so code elsewhere in the assembly can read or set this record on the form.
    ''' </summary>
    Friend billR As modBill.billRecord
End Class
