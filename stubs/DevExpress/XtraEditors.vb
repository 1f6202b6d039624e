' Stand-in for DevExpress XtraEditors, which no registry here serves: the controls, items and
' Properties objects that TextTrans's forms and designers use, and no more, built on
' System.Windows.Forms.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace XtraEditors

    ''' <summary>A plain form.</summary>
    Public Class XtraForm
        Inherits Form
    End Class

    ''' <summary>A captioned box holding its controls.</summary>
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A label sized to its text, styled by its Appearance.</summary>
    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    ''' <summary>A button whose ToolTip shows on hover.</summary>
    Public Class SimpleButton
        Inherits Button

        Private ReadOnly hint As New Global.System.Windows.Forms.ToolTip()

        ''' <summary>False keeps the button out of the tab order.</summary>
        Public Property AllowFocus As Boolean
            Get
                Return TabStop
            End Get
            Set(value As Boolean)
                TabStop = value
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return hint.GetToolTip(Me)
            End Get
            Set(value As String)
                hint.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>A multi-line text box.</summary>
    Public Class MemoEdit
        Inherits TextBox

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
            Properties = New RepositoryItem(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
    End Class

    ''' <summary>A single-line text box; Properties.ReadOnly keeps it read-only.</summary>
    Public Class ButtonEdit
        Inherits TextBox

        Public Sub New()
            Properties = New RepositoryItemButtonEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemButtonEdit

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A drop-down list showing each item's description. The chosen value is EditValue: it stays
    ''' as set while the items are replaced, and the item holding it, if any, is the one shown.
    ''' </summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBox

        Private _editValue As Object

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Properties = New RepositoryItemImageComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemImageComboBox

        ''' <summary>Raised whenever EditValue changes, also when the user picks an item.</summary>
        Public Event EditValueChanged As EventHandler

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                ShowEditValue()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Setting an index selects that item and sets EditValue to its value.</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                EditValue = If(value < 0, Nothing, CType(Items(value), ImageComboBoxItem).Value)
            End Set
        End Property

        ''' <summary>The item whose value equals EditValue, else Nothing.</summary>
        Public Shadows ReadOnly Property SelectedItem As Object
            Get
                Dim index As Integer = IndexOfEditValue()
                Return If(index < 0, Nothing, Items(index))
            End Get
        End Property

        ''' <summary>The description of the item whose value equals EditValue, else empty.</summary>
        Public Shadows ReadOnly Property Text As String
            Get
                Dim item As ImageComboBoxItem = CType(SelectedItem, ImageComboBoxItem)
                Return If(item Is Nothing, String.Empty, item.Description)
            End Get
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If MyBase.SelectedIndex >= 0 Then
                EditValue = CType(Items(MyBase.SelectedIndex), ImageComboBoxItem).Value
            End If
        End Sub

        ''' <summary>Shows the item whose value equals EditValue, or none.</summary>
        Friend Sub ShowEditValue()
            MyBase.SelectedIndex = IndexOfEditValue()
        End Sub

        Private Function IndexOfEditValue() As Integer
            For index As Integer = 0 To Items.Count - 1
                If Object.Equals(CType(Items(index), ImageComboBoxItem).Value, _editValue) Then
                    Return index
                End If
            Next
            Return -1
        End Function
    End Class

    ''' <summary>A font and back colour, put on the owning control where their Use option is set.</summary>
    Public Class AppearanceObject
        Private ReadOnly owner As Control
        Private _font As Font
        Private _backColor As Color

        ''' <param name="owner">The control to style, or Nothing for an appearance that is kept only.</param>
        Friend Sub New(owner As Control)
            Me.owner = owner
            Options = New AppearanceOptions(Me)
        End Sub

        Public ReadOnly Property Options As AppearanceOptions

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Apply()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Apply()
            End Set
        End Property

        Friend Sub Apply()
            If owner Is Nothing Then Return
            If Options.UseFont AndAlso _font IsNot Nothing Then owner.Font = _font
            If Options.UseBackColor Then owner.BackColor = _backColor
        End Sub
    End Class

    Public Class AppearanceOptions
        Private ReadOnly appearance As AppearanceObject
        Private _useFont As Boolean
        Private _useBackColor As Boolean

        Friend Sub New(appearance As AppearanceObject)
            Me.appearance = appearance
        End Sub

        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
                appearance.Apply()
            End Set
        End Property

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                _useBackColor = value
                appearance.Apply()
            End Set
        End Property
    End Class

End Namespace

Namespace XtraEditors.Controls

    Public Class ImageComboBoxItem

        ''' <param name="imageIndex">Not kept: the stand-in draws no images.</param>
        Public Sub New(description As String, value As Object, Optional imageIndex As Integer = -1)
            Me.Description = description
            Me.Value = value
        End Sub

        Public ReadOnly Property Description As String
        Public ReadOnly Property Value As Object

        ''' <summary>What the drop-down list shows.</summary>
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    ''' <summary>The editor's items, which are its drop-down list's items.</summary>
    Public Class ImageComboBoxItemCollection
        Private ReadOnly owner As ImageComboBoxEdit

        Friend Sub New(owner As ImageComboBoxEdit)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return owner.Items.Count
            End Get
        End Property

        Public Sub Add(item As ImageComboBoxItem)
            owner.Items.Add(item)
            owner.ShowEditValue()
        End Sub

        Public Sub AddRange(items As ImageComboBoxItem())
            For Each item As ImageComboBoxItem In items
                Add(item)
            Next
        End Sub

        ''' <summary>Drops every item; EditValue stays as it was.</summary>
        Public Sub Clear()
            owner.Items.Clear()
        End Sub
    End Class

    Public Enum ButtonPredefines
        Combo
    End Enum

    ''' <summary>An editor button; the drop-down list draws its own, so its kind is not kept.</summary>
    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
        End Sub
    End Class

End Namespace

Namespace XtraEditors.Repository

    ''' <summary>
    ''' The Properties object behind an editor. Appearance styles the editor; the appearances of
    ''' its other states are kept, not applied, since the stand-in draws every state alike.
    ''' </summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Protected ReadOnly Owner As Control

        Friend Sub New(owner As Control)
            Me.Owner = owner
            Appearance = New AppearanceObject(owner)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject(Nothing)
        Public ReadOnly Property AppearanceFocused As New AppearanceObject(Nothing)
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject(Nothing)

        ''' <summary>Whether a focus frame is drawn; the stand-in draws none.</summary>
        Public Property AllowFocused As Boolean = True

        ''' <summary>False keeps the height the editor is given.</summary>
        Public Property AutoHeight As Boolean
            Get
                Return Owner.AutoSize
            End Get
            Set(value As Boolean)
                Owner.AutoSize = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Friend Sub New(owner As ButtonEdit)
            MyBase.New(owner)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return CType(Owner, ButtonEdit).ReadOnly
            End Get
            Set(value As Boolean)
                CType(Owner, ButtonEdit).ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItem

        Friend Sub New(owner As ImageComboBoxEdit)
            MyBase.New(owner)
            Items = New ImageComboBoxItemCollection(owner)
        End Sub

        Public ReadOnly Property Items As ImageComboBoxItemCollection
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject(Nothing)
        Public ReadOnly Property Buttons As New List(Of EditorButton)
    End Class

End Namespace
