' Stand-in for the DevExpress XtraEditors and Utils controls, which are commercial and not to be had
' here. Only the types and members that the forms and their designers use, each a plain Windows
' Forms control doing what its callers need.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.Utils
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum CheckBoxStyle
        [Default]
        Standard
        Radio
        SvgRadio1
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
        Always
        Never
    End Enum

    Public Class EditorButton
        ''' <summary>
        ''' The kind is dropped in this stub. In DevExpress, EditorButton keeps it as its Kind and
        ''' the editor draws that button.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>Font, colours and alignment that are applied to the control as they are set.</summary>
    Public Class AppearanceObject
        Private ReadOnly owner As Control
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions

        Public Sub New(owner As Control)
            Me.owner = owner
            TextOptions = New TextOptions(owner)
        End Sub

        Public Property Font As Font
            Get
                Return owner.Font
            End Get
            Set(value As Font)
                owner.Font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return owner.ForeColor
            End Get
            Set(value As Color)
                owner.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return owner.BackColor
            End Get
            Set(value As Color)
                owner.BackColor = value
            End Set
        End Property
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Private ReadOnly owner As Control
        Private align As Utils.HorzAlignment

        Public Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Public Property HAlignment As Utils.HorzAlignment
            Get
                Return align
            End Get
            Set(value As Utils.HorzAlignment)
                ' In this stub only a Label takes the alignment. On any other control the value is
                ' stored and has no effect, whereas DevExpress aligns the editor's text with it.
                align = value
                Dim label = TryCast(owner, Label)
                If label IsNot Nothing Then
                    label.TextAlign = If(value = Utils.HorzAlignment.Far, ContentAlignment.MiddleRight,
                                      If(value = Utils.HorzAlignment.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft))
                End If
            End Set
        End Property
    End Class

    ''' <summary>The editor settings that the designers set under Properties.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property BorderStyle As Controls.BorderStyles

        Public Sub New(owner As Control)
            Appearance = New AppearanceObject(owner)
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub. In DevExpress they hold back the editor's
        ''' updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As AppearanceObject
        Public Shadows Property BorderStyle As Controls.BorderStyles

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>
        ''' The value is only stored here and the label's size does not follow it. In DevExpress it
        ''' decides how the label sizes itself.
        ''' </summary>
        Public Shadows Property AutoSizeMode As LabelAutoSizeMode

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As ButtonImageOptions

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions = New ButtonImageOptions(Me)
        End Sub
    End Class

    Public Class ButtonImageOptions
        Private ReadOnly owner As Button

        Public Sub New(owner As Button)
            Me.owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return owner.Image
            End Get
            Set(value As Image)
                owner.Image = value
                owner.ImageAlign = ContentAlignment.MiddleLeft
                owner.TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private ReadOnly owner As TextBox

        Public Sub New(owner As TextBox)
            MyBase.New(owner)
            Me.owner = owner
        End Sub

        Public Property MaxLength As Integer
            Get
                Return owner.MaxLength
            End Get
            Set(value As Integer)
                owner.MaxLength = value
            End Set
        End Property
    End Class

    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As RepositoryItemTextEdit

        Public Sub New()
            Properties = New RepositoryItemTextEdit(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem
        Private ReadOnly owner As ComboBox
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)

        Public Sub New(owner As ComboBox)
            MyBase.New(owner)
            Me.owner = owner
        End Sub

        ''' <summary>The very list that the combo shows.</summary>
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return owner.Items
            End Get
        End Property
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub
    End Class

    Public Class CheckBoxOptions
        Public Property Style As Controls.CheckBoxStyle
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private ReadOnly owner As CheckBox
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions
        Public Property RadioGroupIndex As Integer = -1

        Public Sub New(owner As CheckBox)
            MyBase.New(owner)
            Me.owner = owner
        End Sub

        Public Property Caption As String
            Get
                Return owner.Text
            End Get
            Set(value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A check box; those with the same Properties.RadioGroupIndex in one parent act as one radio
    ''' group: checking one unchecks the others, and a click does not uncheck the checked one.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            ' A radio-grouped box that is already checked ignores the click, so the only way to
            ' uncheck it is to check another box in its group.
            If Properties.RadioGroupIndex >= 0 AndAlso Checked Then
                Return
            End If
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each other In Parent.Controls.OfType(Of CheckEdit)()
                    If other IsNot Me AndAlso other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then
                        other.Checked = False
                    End If
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Public Property ShowCameraMenuItem As Controls.CameraMenuItemVisibility

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class PictureEdit
        Inherits PictureBox
        Public ReadOnly Property Properties As RepositoryItemPictureEdit

        Public Sub New()
            Properties = New RepositoryItemPictureEdit(Me)
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        ''' <summary>An Image, or the bytes of one, shown by the box.</summary>
        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                Dim bytes = TryCast(value, Byte())
                If bytes IsNot Nothing Then
                    Image = Image.FromStream(New IO.MemoryStream(bytes))
                Else
                    Image = TryCast(value, Image)
                End If
            End Set
        End Property
    End Class
End Namespace
