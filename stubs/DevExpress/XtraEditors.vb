' Stand-in for DevExpress XtraEditors (XtraForm, PanelControl, SimpleButton, CheckEdit,
' LabelControl, TextEdit, ComboBoxEdit), their Properties (repository items), Appearance and
' ImageOptions, and the few DevExpress.Utils / Data.Mask names the designers set. Each is the
' nearest WinForms control; appearance settings are applied to it, a numeric mask ("n") lets only
' a number be typed, and a focused-appearance back colour shows while the editor has focus.
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatType
    End Class
End Namespace

Namespace DevExpress.Data.Mask
    Public Class NumericMaskManager
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class
End Namespace

Namespace DevExpress.XtraEditors

    Public Enum ImageAlignToText
        None
        LeftCenter
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
    End Class

    ' Font and ForeColor given here are applied to the owning control at once.
    Public Class AppearanceObject
        Private ReadOnly _owner As Control
        Private _font As Font
        Private _foreColor As Color = Color.Empty

        ''' <summary>
        ''' Only stored here. Unlike Font and ForeColor, this BackColor is never pushed to the
        ''' owning control, whereas DevExpress paints the editor with it.
        ''' </summary>
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions

        Public Sub New(Optional owner As Control = Nothing)
            _owner = owner
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If _owner IsNot Nothing AndAlso value IsNot Nothing Then _owner.Font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                If _owner IsNot Nothing Then _owner.ForeColor = value
            End Set
        End Property
    End Class

    Public Class ImageOptions
        Private ReadOnly _apply As Action(Of Image)
        Private _image As Image

        Public Sub New(apply As Action(Of Image))
            _apply = apply
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If _apply IsNot Nothing Then _apply(value)
            End Set
        End Property
    End Class

    Public Class LookAndFeelSettings
        ''' <summary>
        ''' The skin name is only stored. No skin is applied, unlike DevExpress, where it changes
        ''' the form's look.
        ''' </summary>
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    Public Class XtraForm
        Inherits Form

        ''' <summary>
        ''' With no apply action, setting IconOptions.Image does not change the form's Icon, unlike
        ''' DevExpress.
        ''' </summary>
        Public ReadOnly Property IconOptions As New ImageOptions(Nothing)
        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property ImageOptions As ImageOptions

        Public Sub New()
            ImageOptions = New ImageOptions(Sub(img)
                                                Image = img
                                                ImageAlign = ContentAlignment.MiddleLeft
                                                TextImageRelation = TextImageRelation.ImageBeforeText
                                            End Sub)
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions
        Public Property ImageAlignToText As ImageAlignToText

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions = New ImageOptions(Sub(img)
                                                Image = img
                                                ImageAlign = ContentAlignment.MiddleLeft
                                                TextAlign = ContentAlignment.MiddleRight
                                            End Sub)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As Repository.RepositoryItemCheckEdit

        Public Sub New()
            Properties = New Repository.RepositoryItemCheckEdit(Me)
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox

        Private _normalBack As Color

        Public ReadOnly Property Properties As Repository.RepositoryItemTextEdit

        Public Sub New()
            Properties = New Repository.RepositoryItemTextEdit(Me)
        End Sub

        ''' <summary>
        ''' This always reads back a string, because it returns Text. DevExpress EditValue keeps the
        ''' object that was assigned, such as a number.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' The numeric mask only filters keystrokes. It lets "." and "-" be typed any number of
            ' times and anywhere, while a DevExpress numeric mask checks the whole value.
            If Properties.MaskSettings.IsNumeric AndAlso Not Char.IsControl(e.KeyChar) AndAlso
               Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "."c AndAlso e.KeyChar <> "-"c Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            _normalBack = BackColor
            ' The focused colour shows only if UseBackColor was set explicitly. Setting
            ' AppearanceFocused.BackColor does not turn the flag on here, unlike DevExpress.
            If Properties.AppearanceFocused.Options.UseBackColor Then BackColor = Properties.AppearanceFocused.BackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Properties.AppearanceFocused.Options.UseBackColor Then BackColor = _normalBack
            MyBase.OnLeave(e)
        End Sub
    End Class

    ' A drop-down list whose Properties.Items are the combo's items.
    Public Class ComboBoxEdit
        Inherits ComboBox

        Public ReadOnly Property Properties As Repository.RepositoryItemComboBox

        Public Sub New()
            Properties = New Repository.RepositoryItemComboBox(Me)
        End Sub
    End Class

    Namespace Repository

        ' mask settings: Set("mask", "n") makes the editor take numbers only.
        Public Class MaskSettings
            Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

            Public Sub [Set](name As String, value As Object)
                _values(name) = value
            End Sub

            Friend ReadOnly Property IsNumeric As Boolean
                Get
                    Dim m As Object = Nothing
                    Return _values.TryGetValue("mask", m) AndAlso CStr(m).StartsWith("n", StringComparison.OrdinalIgnoreCase)
                End Get
            End Property
        End Class

        Public Class RepositoryItem
            Implements ISupportInitialize

            Protected ReadOnly Owner As Control

            Public Property Tag As Object
            Public Property AutoHeight As Boolean = True

            Public Sub New(owner As Control)
                Me.Owner = owner
            End Sub

            Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            End Sub

            Public Sub EndInit() Implements ISupportInitialize.EndInit
            End Sub
        End Class

        Public Class RepositoryItemCheckEdit
            Inherits RepositoryItem

            Public Sub New(owner As Control)
                MyBase.New(owner)
            End Sub

            Public Property Caption As String
                Get
                    Return Owner.Text
                End Get
                Set(value As String)
                    Owner.Text = value
                End Set
            End Property
        End Class

        Public Class RepositoryItemTextEdit
            Inherits RepositoryItem

            Public ReadOnly Property Appearance As AppearanceObject
            Public ReadOnly Property AppearanceFocused As New AppearanceObject
            Public ReadOnly Property DisplayFormat As New Utils.FormatInfo
            Public ReadOnly Property EditFormat As New Utils.FormatInfo
            Public ReadOnly Property MaskSettings As New MaskSettings

            Public Sub New(owner As Control)
                MyBase.New(owner)
                Appearance = New AppearanceObject(owner)
            End Sub

            Public Property [ReadOnly] As Boolean
                Get
                    Return DirectCast(Owner, TextBox).ReadOnly
                End Get
                Set(value As Boolean)
                    DirectCast(Owner, TextBox).ReadOnly = value
                End Set
            End Property
        End Class

        Public Class RepositoryItemComboBox
            Inherits RepositoryItem

            ''' <summary>
            ''' The buttons are only collected. The ComboBox's own arrow is drawn whatever this list
            ''' holds.
            ''' </summary>
            Public ReadOnly Property Buttons As New Controls.EditorButtonCollection

            Public Sub New(owner As Control)
                MyBase.New(owner)
            End Sub

            Public ReadOnly Property Items As ComboBox.ObjectCollection
                Get
                    Return DirectCast(Owner, ComboBox).Items
                End Get
            End Property
        End Class

    End Namespace

End Namespace
