' Holds partial-class fields of a DotNetBar office form: three date inputs and a button wired with
' WithEvents, a private print helper, and Friend record fields that other code in the same
' assembly can read or set.
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtpFymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtpPymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtpSnymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents btnTemp As DevComponents.DotNetBar.ButtonX

    Private _drawPrinter As pelnodexDrawPrint.clsDrawPrint

    Friend billR As modBill.billRecord
    Friend Person As pelnodexCalculateStructure.clsCalculateStructure.wjtRecord
    Friend Admission As pelnodexCalculateStructure.clsCalculateStructure.ittRecord
    ''' <summary>
    ''' Declared without a size, so it stays Nothing until an array is assigned.
    ''' </summary>
    Friend Sections() As pelnodexCalculateStructure.clsCalculateStructure.snRecord
End Class
