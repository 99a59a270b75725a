Option Explicit On
Option Strict On

Imports FarPoint.Win.Spread
Imports pelnodexCalculateStructure.csCalculRecords

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets handler methods in any part of this partial class
    ''' bind to their events with Handles clauses, and Friend makes each one reachable from any code
    ''' in the same assembly, not just this form. Assigning a new instance to one of these fields
    ''' moves those Handles bindings to the new instance.
    ''' </summary>
    Friend WithEvents chkAdvanceMinusCare As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtBscode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSexNai As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtDcKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCardKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCashYongKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCashKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtDepositKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCareRest As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtAdvanceKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRestKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtIbYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX43 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' These ButtonItem fields are items that DotNetBar hosts inside a bar or ribbon container, so
    ''' they are not placed on the form directly.
    ''' </summary>
    Friend WithEvents btnInitial As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBatchCareList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCardList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtBaseChamgo As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents btnOneGaesan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExceptGaesan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtCheckNoCare As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnAdvanceKumakList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtBigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkEnd As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnMediHomeList As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' btnSetting is a ButtonX, a standalone control on the form, unlike the ButtonItem fields
    ''' above.
    ''' </summary>
    Friend WithEvents btnSetting As DevComponents.DotNetBar.ButtonX

    ''' <summary>
    ''' A field declared with Dim at class level is Private. These four fields are reachable only
    ''' from code in the parts of this partial class.
    ''' </summary>
    Dim _currentUser As pelnodexVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' The field types _chartInfo and prtR use are written without a namespace qualifier, so they
    ''' must resolve through the Imports at the top of this file or the project's own namespaces.
    ''' </summary>
    Dim _chartInfo As snChartInfoRecord

    ''' <summary>
    ''' As a Boolean field, this starts as False and stays False until code in this class sets it.
    ''' </summary>
    Dim FormLoadChk As Boolean

    ''' <summary>
    ''' If PrintRecord is a structure, prtR starts with default member values. If it is a class,
    ''' prtR is Nothing until some code assigns it.
    ''' </summary>
    Dim prtR As PrintRecord

End Class
