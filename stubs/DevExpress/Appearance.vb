' Stand-in for the appearance, format and look-and-feel settings that the form designers write.
Namespace DevExpress.Utils
    ''' <summary>
    ''' Only Default and Center exist here; DevExpress also has Near and Far.
    ''' </summary>
    Public Enum HorzAlignment
        [Default]
        Center
    End Enum

    ''' <summary>
    ''' DevExpress also defines DateTime and Custom; only these two exist here.
    ''' </summary>
    Public Enum FormatType
        None
        Numeric
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Private ReadOnly owner As AppearanceObject
        Private _hAlignment As HorzAlignment

        Friend Sub New(owner As AppearanceObject)
            Me.owner = owner
        End Sub

        Public Property HAlignment As HorzAlignment
            Get
                Return _hAlignment
            End Get
            Set(value As HorzAlignment)
                _hAlignment = value
                owner.OnChanged()
            End Set
        End Property
    End Class

    ' Colours and font of one part of a control; Changed tells the control to show them.
    Public Class AppearanceObject
        Private _backColor, _foreColor, _borderColor As Color
        Private _font As Font
        Public Event Changed As EventHandler
        Public ReadOnly Property Options As New AppearanceOptions

        Public Sub New()
            TextOptions = New TextOptions(Me)
        End Sub

        Public ReadOnly Property TextOptions As TextOptions

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                ' The matching Options flag is left as it was here; DevExpress turns it on when a
                ' colour is set.
                _backColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                OnChanged()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                OnChanged()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                OnChanged()
            End Set
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ' Puts the set colours and font on a control; a colour the control cannot take is skipped.
        Friend Sub ApplyTo(c As Control)
            ' The Options flags are not consulted here, whereas DevExpress applies a property only
            ' when its Use flag is on.
            If Not _backColor.IsEmpty Then
                Try
                    c.BackColor = _backColor
                Catch ex As ArgumentException
                End Try
            End If
            If Not _foreColor.IsEmpty Then c.ForeColor = _foreColor
            If _font IsNot Nothing Then c.Font = _font
        End Sub

        ' The same for a grid's cell style; see-through colours are left out.
        Friend Sub ApplyTo(s As DataGridViewCellStyle)
            If _backColor.A = 255 Then s.BackColor = _backColor
            If Not _foreColor.IsEmpty Then s.ForeColor = _foreColor
            If _font IsNot Nothing Then s.Font = _font
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType

        ' A value as text by a format such as "n2" or "{0:N0}".
        Friend Shared Function FormatValue(format As String, value As Object) As String
            If value Is Nothing OrElse value Is DBNull.Value Then Return ""
            If String.IsNullOrEmpty(format) Then Return value.ToString()
            Try
                Return String.Format(If(format.Contains("{"), format, "{0:" & format & "}"), value)
            Catch ex As FormatException
                Return value.ToString()
            End Try
        End Function
    End Class

    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Skin
        UltraFlat
    End Enum

    ''' <summary>
    ''' Both properties are only stored here and change nothing on screen, unlike DevExpress.
    ''' </summary>
    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        None
        Sum
    End Enum
End Namespace
