' Partial form class with designer markings, built on a DevComponents OfficeForm, that declares
' the controls for a trust-treatment screen: patient text fields, action buttons, a context menu
' bar of menu items, and a nursing-record tab. It also holds the form's state fields. The
' constructor only calls InitializeComponent, and Dispose releases the designer's component
' container before the base form cleans up.
Imports pelnodexControls
Imports pelnodexCalculateStructure
Imports FarPoint.Win.Spread

Imports System.Data.SqlClient
Imports pelnodexModComSpread
Imports pelnodexModCommon

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are released only on an explicit dispose and when a container exists. The Finally
    ''' block still runs the base dispose if the container's own Dispose throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents btnAccountDetail As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAccounting As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtSex As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtYuhyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtBscode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtIbymd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' One context menu bar hosts every ButtonItem declared below, including the delete, change,
    ''' add and history entries.
    ''' </summary>
    Friend WithEvents mnubTrust As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents mnuSkMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSkDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSkAllDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSkChange As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsAllDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsChamgoAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsOtherAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsOtherCancel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuYsChange As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDpCode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tabcp간호기록 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabi간호기록 As DevComponents.DotNetBar.TabItem
    Friend WithEvents mnuMedInfoYs As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuHistoryMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuMediInfoHistory As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' A public field, so code outside the form can read or assign it directly.
    ''' </summary>
    Public nusrR As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Field initializers run before the constructor body, so this frmWardNs instance exists as
    ''' soon as the form is constructed, before InitializeComponent.
    ''' </summary>
    Private frmWardNsCopy As frmWardNs = New frmWardNs

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this object's events. It stays Nothing, raising
    ''' nothing, until an instance is assigned.
    ''' </summary>
    Private WithEvents sprEvent As Event_SpreadCodeSearch

    Public isChung As Boolean
    Private ttlR As trustListRecord
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Private formLoaded As Boolean

    Private ysChange As Boolean

    Public isHanbang As Boolean

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any constructor logic that touches
    ''' them must follow this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
