' Stand-in for the label, button, panel, group, pop-up container and split container controls.
Namespace DevExpress.XtraEditors
    ''' <summary>
    ''' DevExpress also has None and Vertical, and sizes the label by this mode; here AutoSizeMode
    ''' is only stored.
    ''' </summary>
    Public Enum LabelAutoSizeMode
        [Default]
        Horizontal
    End Enum

    ' A see-through label that sizes itself to its text.
    Public Class LabelControl
        Inherits Label
        Private _borderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            BackColor = Color.Transparent
            AddHandler Appearance.Changed, Sub()
                                               Appearance.ApplyTo(Me)
                                               If Appearance.TextOptions.HAlignment = HorzAlignment.Center Then TextAlign = ContentAlignment.MiddleCenter
                                           End Sub
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = ToBorderStyle(value)
            End Set
        End Property
    End Class

    ' A button showing its image before its text; flat button styles draw it flat.
    Public Class SimpleButton
        Inherits Button
        Private _buttonStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' Only stored here; it does not change how the button is drawn, unlike DevExpress.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
            AddHandler Appearance.Changed, Sub()
                                               Appearance.ApplyTo(Me)
                                               UseVisualStyleBackColor = Appearance.BackColor.IsEmpty
                                           End Sub
        End Sub

        Public Property ButtonStyle As BorderStyles
            Get
                Return _buttonStyle
            End Get
            Set(value As BorderStyles)
                _buttonStyle = value
                FlatStyle = If(value = BorderStyles.Flat OrElse value = BorderStyles.HotFlat, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private _borderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' Only stored here; it has no effect on the panel, unlike DevExpress.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            MyBase.BorderStyle = ToBorderStyle(BorderStyles.Default)
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = ToBorderStyle(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A panel with its Text as a caption bar on top, coloured by AppearanceCaption.
    Public Class GroupControl
        Inherits PanelControl
        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Public Sub New()
            ResizeRedraw = True
            AddHandler AppearanceCaption.Changed, Sub() Invalidate()
        End Sub

        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return If(AppearanceCaption.Font, Font).Height + 6
            End Get
        End Property

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                Return New Rectangle(r.X, r.Y + CaptionHeight, r.Width, Math.Max(0, r.Height - CaptionHeight))
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim bar As New Rectangle(0, 0, ClientSize.Width, CaptionHeight)
            Dim c = AppearanceCaption
            Using b As New SolidBrush(If(c.BackColor.IsEmpty, SystemColors.ControlDark, c.BackColor))
                e.Graphics.FillRectangle(b, bar)
            End Using
            bar.X += 4
            TextRenderer.DrawText(e.Graphics, Text, If(c.Font, Font), bar, If(c.ForeColor.IsEmpty, ForeColor, c.ForeColor),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub
    End Class

    ' Hidden until a PopupContainerEdit drops it down.
    Public Class PopupContainerControl
        Inherits PanelControl

        Public Sub New()
            Visible = False
        End Sub
    End Class

    ' Two panels side by side; Collapsed hides the second.
    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize

        ''' <summary>
        ''' Always hides the second panel here; DevExpress picks the panel to hide through its
        ''' CollapsePanel setting.
        ''' </summary>
        Public Property Collapsed As Boolean
            Get
                Return Panel2Collapsed
            End Get
            Set(value As Boolean)
                Panel2Collapsed = value
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                Try
                    SplitterDistance = value
                Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is InvalidOperationException
                End Try
            End Set
        End Property

        Private Sub InitBegin() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub InitEnd() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
