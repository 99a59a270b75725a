Partial Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlTop2 As Panel
    Friend WithEvents spltV1 As Splitter
    Friend WithEvents pnlLeft As Panel
    Friend WithEvents spltH1 As Splitter
    Friend WithEvents pnlRightTop As Panel
    Friend WithEvents btnDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX

    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents spltV2 As Splitter
    Public WithEvents sprDisease As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDisease_상병내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlRightCenter As Panel
    Public WithEvents sprTreatment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTreatment_진료내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents spltV3 As Splitter
    Friend WithEvents pnlRightBottom As Panel
    Public WithEvents sprMemo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprMemo_상병내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlLeftBottom As Panel
    Friend WithEvents tabSeek As DevComponents.DotNetBar.TabControl
    Friend WithEvents tabcp과거력 As DevComponents.DotNetBar.TabControlPanel
    Public WithEvents sprHistory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHistory_진료내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabi과거력 As DevComponents.DotNetBar.TabItem
    Friend WithEvents tabcp상병 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents uctlSkSeek As pelnodexControls.UserSkSearch
    Friend WithEvents tabi상병 As DevComponents.DotNetBar.TabItem
    Friend WithEvents tabcp약수가 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents uctlYsSeek As pelnodexControls.UserYsSearch
    Friend WithEvents tabi약수가 As DevComponents.DotNetBar.TabItem
    Friend WithEvents spltVL1 As Splitter
    Friend WithEvents pnlLeftTop As Panel
    Friend WithEvents tabList As DevComponents.DotNetBar.TabControl
    Friend WithEvents tabcp완료리스트 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabi완료리스트 As DevComponents.DotNetBar.TabItem
    Friend WithEvents tabcp입원리스트 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabi입원리스트 As DevComponents.DotNetBar.TabItem
    Public WithEvents sprIbwonList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIbwonList_진료내역 As FarPoint.Win.Spread.SheetView
    Public WithEvents sprEndList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprEndList_진료내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnChamgo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblDpCode As DevComponents.DotNetBar.LabelX
    Public WithEvents cmbDpCode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
End Class
