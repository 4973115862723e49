' Stand-in for the DevExpress editors: each one is the plain WinForms control of the same kind,
' with the DevExpress members this library calls. Text, visibility, enabled state, read-only
' state and password masking are the WinForms control's own.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Enum ImageAlignToText
        None
        LeftCenter
        RightCenter
    End Enum

    Public Enum LineLocation
        [Default]
        Bottom
    End Enum

    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Private m_AutoSizeMode As LabelAutoSizeMode = LabelAutoSizeMode.Default

        Public Sub New()
            AutoSize = True
        End Sub

        ''' <summary>Default and Horizontal size the label to its text; None and Vertical keep the designer's size.</summary>
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return m_AutoSizeMode
            End Get
            Set(ByVal value As LabelAutoSizeMode)
                m_AutoSizeMode = value
                AutoSize = value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal
            End Set
        End Property
        ''' <summary>
        ''' ImageAlignToText, LineVisible, LineLocation and BorderStyle are only kept and change
        ''' nothing the label draws, unlike the DevExpress label.
        ''' </summary>
        Public Property ImageAlignToText As ImageAlignToText = ImageAlignToText.None
        Public Property LineVisible As Boolean
        Public Property LineLocation As LineLocation = LineLocation.Default
        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Default
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' This BorderStyle hides Panel's own and is only kept, so the panel keeps its WinForms
        ''' border, whereas DevExpress draws the border chosen.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Default

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The editor's settings; those WinForms has are passed to the owning control.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Protected ReadOnly Owner As Control

        Public Sub New(ByVal owner As Control)
            Me.Owner = owner
        End Sub

        ''' <summary>
        ''' NullText is only kept and no control shows it, whereas a DevExpress editor shows it
        ''' while its value is null.
        ''' </summary>
        Public Property NullText As String = String.Empty

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Sub New(ByVal owner As TextBox)
            MyBase.New(owner)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return CType(Owner, TextBox).ReadOnly
            End Get
            Set(ByVal value As Boolean)
                CType(Owner, TextBox).ReadOnly = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return CType(Owner, TextBox).PasswordChar
            End Get
            Set(ByVal value As Char)
                CType(Owner, TextBox).PasswordChar = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return CType(Owner, TextBox).MaxLength
            End Get
            Set(ByVal value As Integer)
                CType(Owner, TextBox).MaxLength = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Public Sub New(ByVal owner As ComboBox)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return CType(Owner, ComboBox).Items
            End Get
        End Property

        ''' <summary>
        ''' Buttons added here are only kept, and EditorButton ignores its kind, so the combo shows
        ''' just the WinForms drop-down arrow, whereas DevExpress draws the editor buttons listed.
        ''' </summary>
        Public ReadOnly Property Buttons As New List(Of EditorButton)
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Sub New(ByVal owner As CheckBox)
            MyBase.New(owner)
        End Sub

        Public Property Caption As String
            Get
                Return Owner.Text
            End Get
            Set(ByVal value As String)
                Owner.Text = value
            End Set
        End Property
    End Class

    Public Class TextEdit
        Inherits TextBox

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemTextEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit

        ''' <summary>
        ''' EditValue reads back as the control's text, so a number set comes back as a String and
        ''' Nothing comes back as an empty string, whereas the DevExpress TextEdit gives back the
        ''' object that was set.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing, String.Empty, value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
            AutoSize = True
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
    End Class

    Public Class RadioGroup
        Inherits Panel

        Public Sub New()
            Properties = New RepositoryItemRadioGroup(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup

        Private m_Value As Object

        ''' <summary>The value of the checked item; setting it checks the item with that value.</summary>
        Public Property EditValue As Object
            Get
                Return m_Value
            End Get
            Set(ByVal value As Object)
                m_Value = value
                For Each button As RadioButton In Controls
                    button.Checked = Object.Equals(CType(button.Tag, RadioGroupItem).Value, value)
                Next
            End Set
        End Property

        Friend Sub AddItem(ByVal item As RadioGroupItem)
            Dim button As New RadioButton With {.Text = item.Description, .Tag = item, .AutoSize = True}
            button.Location = New Point(4, 4 + 22 * Controls.Count)
            button.Checked = Object.Equals(item.Value, m_Value)
            AddHandler button.CheckedChanged, Sub(sender, e) If button.Checked Then m_Value = item.Value
            Controls.Add(button)
        End Sub
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public Sub New(ByVal owner As RadioGroup)
            MyBase.New(owner)
            Items = New RadioGroupItemCollection(owner)
        End Sub

        Public ReadOnly Property Items As RadioGroupItemCollection
    End Class

    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Default
        ''' <summary>
        ''' The list draws no images from ImageList or from the items' ImageIndex, whereas the
        ''' DevExpress list box shows each item's image beside its text.
        ''' </summary>
        Public Property ImageList As ImageList

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Class EditorButton
        Public Sub New(ByVal kind As ButtonPredefines)
        End Sub
    End Class

    Public Class ImageListBoxItem
        Public Sub New(ByVal value As Object, Optional ByVal imageIndex As Integer = -1)
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub

        Public Property Value As Object
        Public Property ImageIndex As Integer

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, String.Empty, Value.ToString())
        End Function
    End Class

    Public Class RadioGroupItem
        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String
    End Class

    ''' <summary>Each item added becomes a radio button of the group, one below the other.</summary>
    Public Class RadioGroupItemCollection
        Private ReadOnly m_Owner As RadioGroup

        Public Sub New(ByVal owner As RadioGroup)
            m_Owner = owner
        End Sub

        Public Sub AddRange(ByVal items As RadioGroupItem())
            For Each item As RadioGroupItem In items
                m_Owner.AddItem(item)
            Next
        End Sub
    End Class

End Namespace
