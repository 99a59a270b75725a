' Designer half of a form class deriving from the DevComponents OfficeForm. It declares WithEvents
' references to two panels, three FarPoint sheet views, DevExpress labels, text boxes, combo boxes
' and check boxes, a WinForms date picker and two DotNetBar buttons, plus four public string
' fields. The constructor runs InitializeComponent, and Dispose releases the components container
' before passing control to the base form's Dispose.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class frmTrustCodeMake
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these as Friend WithEvents lets Handles clauses elsewhere in the class bind to the
    ''' controls' events; assigning a different instance to one of these fields moves those handlers
    ''' to the new object.
    ''' </summary>
    Friend WithEvents pnlLeft As Panel
    Friend WithEvents pnlRight As Panel
    ''' <summary>
    ''' The three SheetView fields (this one, sprJaeryo_진료내역 and sprYakga_진료내역) each refer to one
    ''' sheet of a FarPoint spreadsheet, not to the spreadsheet control itself.
    ''' </summary>
    Friend WithEvents sprSuga_진료내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtEngMyung As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKorMyung As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtYscode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTejang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkNotJumsu As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtDanga As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbGasan As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtYCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbMCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbHCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbYakgu As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents sprJaeryo_진료내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprYakga_진료내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbGu As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtYewe As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSungbun As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkMultiple As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtpYmd As DateTimePicker
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbBuCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSpCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkGIndex As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkJaboNot As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNP As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDRG As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkWDRG As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLDRG As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkQuality As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkER As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNeuro As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSunghyung As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHyungbu As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIlban As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkXray As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNoin As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNai As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSimya As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkGonghyu As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' These four public fields are plain strings that any caller can read or write; they hold
    ''' Nothing, not an empty string, until some code assigns them.
    ''' </summary>
    Public Saup As String
    Public syCode As String
    Public sYmd As String
    Public sysCode As String

    ''' <summary>
    ''' InitializeComponent is the only statement in this parameterless constructor, so any setup
    ''' added here should come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은(는) Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' base form's own cleanup is never skipped.
        Try
            ' The container is disposed only when disposing is True, which means an explicit
            ' Dispose call rather than finalization; the Nothing check covers a form whose
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
