' Stand-in for the editors' settings (repository items), masks, editor buttons and enums.
Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
    End Enum

    Public Enum ButtonPredefines
        Combo
        Glyph
    End Enum

    Public Enum TextEditStyles
        Standard
        HideTextEditor
    End Enum

    Public Enum CheckStyles
        Standard
    End Enum

    Public Enum StyleIndeterminate
        Grayed
    End Enum

    Public Class EditorButton
        ''' <summary>
        ''' Only the kind, caption, visibility and image are kept. Width, enabled state, left
        ''' placement, shortcut and appearance are accepted and then dropped, whereas the DevExpress
        ''' EditorButton keeps each of them as a property.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, Optional caption As String = "", Optional width As Integer = -1,
                       Optional enabled As Boolean = True, Optional visible As Boolean = True, Optional isLeft As Boolean = False,
                       Optional imageAlignment As HorzAlignment = HorzAlignment.Center, Optional image As Image = Nothing,
                       Optional shortcut As KeyShortcut = Nothing, Optional appearance As AppearanceObject = Nothing)
            Me.Kind = kind
            Me.Caption = caption
            Me.Visible = visible
            Me.Image = image
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
        Public ReadOnly Property Caption As String
        Public ReadOnly Property Visible As Boolean
        Public ReadOnly Property Image As Image
    End Class

    Public Class BaseContainerValidateEditorEventArgs
        Inherits EventArgs

        Public Sub New(value As Object)
            Me.Value = value
        End Sub

        Public Property Value As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class

    Friend Module Borders
        Friend Function ToBorderStyle(b As BorderStyles) As BorderStyle
            Return If(b = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
        End Function
    End Module
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        Numeric
        RegEx
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property ShowPlaceHolders As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ' Settings of an editor; Changed tells the editor that owns them to show them.
    Public Class RepositoryItem
        Implements ISupportInitialize
        Private _readOnly As Boolean
        Private _borderStyle As BorderStyles
        Friend Event Changed As EventHandler
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnChanged()
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                OnChanged()
            End Set
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' This body is empty in this stub, so each setter still raises Changed between BeginInit
        ''' and EndInit, whereas DevExpress treats the item as loading until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _passwordChar As Char
        Public ReadOnly Property Mask As New MaskProperties
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Property PasswordChar As Char
            Get
                Return _passwordChar
            End Get
            Set(value As Char)
                _passwordChar = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public Property TextEditStyle As TextEditStyles
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Friend Owner As ComboBox
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject

        ' The drop-down list: the items of the combo box that owns these settings.
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                ' Unlike DevExpress, where these settings hold their own item collection, this
                ' gives the items of the owning WinForms ComboBox and throws
                ' NullReferenceException while Owner is Nothing.
                Return Owner.Items
            End Get
        End Property
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemButtonEdit
        Public Property PopupControl As PopupContainerControl
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String
        Public Property CheckStyle As CheckStyles
        Public Property RadioGroupIndex As Integer = -1
        Public Property AllowFocused As Boolean = True
        Public Property NullStyle As StyleIndeterminate
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnChanged()
            End Set
        End Property
    End Class
End Namespace
