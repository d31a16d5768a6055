' Stand-in for the grid control: a DataGridView shown by the main view, with a footer for column sums,
' a navigator that appends and removes rows and, for a level with a relation, a second DataGridView of
' the focused row's child rows.
Namespace DevExpress.XtraGrid
    Public Class GridColumnSummaryItem
        Private ReadOnly column As GridColumn

        Friend Sub New(column As GridColumn)
            Me.column = column
        End Sub

        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = "{0}"
        Public Property SummaryType As SummaryItemType

        ' The sum of the field over the rows that the grid shows.
        Public ReadOnly Property SummaryValue As Object
            Get
                If SummaryType <> SummaryItemType.Sum OrElse column.View Is Nothing Then Return Nothing
                Return column.View.SumOf(If(FieldName = "", column.FieldName, FieldName))
            End Get
        End Property
    End Class

    Public Class GridLevelNode
        Public Property LevelTemplate As BaseView
        Public Property RelationName As String = ""
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New List(Of GridLevelNode)
    End Class

    Public Class NavigatorButton
        Public Property Visible As Boolean = True
    End Class

    Public Class NavigatorButtons
        Public ReadOnly Property First As New NavigatorButton
        Public ReadOnly Property Prev As New NavigatorButton
        Public ReadOnly Property [Next] As New NavigatorButton
        Public ReadOnly Property Last As New NavigatorButton
        Public ReadOnly Property PrevPage As New NavigatorButton
        Public ReadOnly Property NextPage As New NavigatorButton
        Public ReadOnly Property Edit As New NavigatorButton
        Public ReadOnly Property EndEdit As New NavigatorButton
        Public ReadOnly Property CancelEdit As New NavigatorButton
    End Class

    Public Class ControlNavigator
        Public Property Name As String = ""
        Public Property ButtonStyle As BorderStyles
        Public ReadOnly Property Buttons As New NavigatorButtons
    End Class

    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Private ReadOnly mainSource As New BindingSource, detailSource As New BindingSource
        Private ReadOnly mainGrid As DataGridView = NewGrid(mainSource)
        Private detailGrid As DataGridView
        Private detailView As GridView
        Private ReadOnly footer As New Label With {.Dock = DockStyle.Bottom, .Height = 26, .Visible = False, .TextAlign = ContentAlignment.MiddleRight}
        Private ReadOnly navigator As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 30, .Visible = False}
        Private initializing As Boolean
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _mainView As BaseView
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ' With the navigator shown, rows may be appended and removed.
        Public Property UseEmbeddedNavigator As Boolean

        Public Sub New()
            Me.Controls.Add(mainGrid)
            Me.Controls.Add(footer)
            Dim append As New Button With {.Text = "+", .Size = New Size(30, 24)}, remove As New Button With {.Text = "-", .Size = New Size(30, 24)}
            ' A new row goes into the list at once: Mono's grid commits a pending new row when a cell's value is
            ' refused, and would lay its rows out again while the refused value is still being edited.
            AddHandler append.Click, Sub()
                                         mainSource.Position = mainSource.IndexOf(mainSource.AddNew())
                                         mainSource.EndEdit()
                                     End Sub
            AddHandler remove.Click, Sub() If mainSource.Current IsNot Nothing Then mainSource.RemoveCurrent()
            navigator.Controls.AddRange({append, remove})
            Me.Controls.Add(navigator)
            AddHandler mainGrid.KeyDown, Sub(sender, e)
                                             OnKeyDown(e)
                                             ' Enter on a read-only grid picks the row instead of moving down.
                                             If e.KeyCode = Keys.Enter AndAlso mainGrid.ReadOnly Then e.Handled = True
                                         End Sub
            AddHandler mainGrid.DoubleClick, Sub(sender, e) OnDoubleClick(e)
            AddHandler mainSource.ListChanged, AddressOf ListChanged
        End Sub

        Private Shared Function NewGrid(source As BindingSource) As DataGridView
            Return New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .DataSource = source,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AllowUserToResizeRows = False}
        End Function

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Rebuild()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                Rebuild()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                If value IsNot Nothing Then value.GridControl = Me
                Rebuild()
            End Set
        End Property

        Public ReadOnly Property IsFocused As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        ' Binds the data and lets the views lay out their grids.
        Friend Sub Rebuild()
            Dim view = TryCast(_mainView, GridView)
            If initializing OrElse view Is Nothing Then Return
            ' A DataSet still in its designer's BeginInit has no tables yet: bind once it is done.
            Dim pending = TryCast(_dataSource, ISupportInitializeNotification)
            If pending IsNot Nothing AndAlso Not pending.IsInitialized Then
                RemoveHandler pending.Initialized, AddressOf SourceInitialized
                AddHandler pending.Initialized, AddressOf SourceInitialized
                Return
            End If
            If mainSource.DataSource IsNot _dataSource OrElse mainSource.DataMember <> _dataMember Then
                mainSource.DataMember = ""
                mainSource.DataSource = _dataSource
                mainSource.DataMember = _dataMember
            End If
            view.Attach(mainGrid, mainSource, UseEmbeddedNavigator)
            view.Appearance.FooterPanel.ApplyTo(footer)
            footer.Visible = view.OptionsView.ShowFooter
            navigator.Visible = UseEmbeddedNavigator AndAlso view.OptionsBehavior.Editable

            Dim level = LevelTree.Nodes.FirstOrDefault(Function(n) n.RelationName <> "" AndAlso TypeOf n.LevelTemplate Is GridView)
            If level IsNot Nothing AndAlso _dataSource IsNot Nothing Then
                If detailGrid Is Nothing Then
                    detailGrid = NewGrid(detailSource)
                    detailGrid.Dock = DockStyle.Bottom
                    detailGrid.Height = Height \ 3
                    Me.Controls.Add(detailGrid)
                    AddHandler detailSource.ListChanged, AddressOf DetailListChanged
                End If
                detailView = CType(level.LevelTemplate, GridView)
                detailSource.DataSource = mainSource
                detailSource.DataMember = level.RelationName
                detailView.Attach(detailGrid, detailSource, False)
            End If
            UpdateFooter()
        End Sub

        Private Sub SourceInitialized(sender As Object, e As EventArgs)
            RemoveHandler CType(sender, ISupportInitializeNotification).Initialized, AddressOf SourceInitialized
            Rebuild()
        End Sub

        ' Mono's grid reads a column's field only when the column is added: when the focused row's child
        ' rows take the place of an empty list, their columns are laid out again.
        Private Sub DetailListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.PropertyDescriptorChanged Then detailView.Attach(detailGrid, detailSource, False)
        End Sub

        ' Mono's grid shows a committed new row a second time: once the commit is done, the rows are read
        ' from the list again.
        Private Sub ListChanged(sender As Object, e As ListChangedEventArgs)
            UpdateFooter()
            If mainGrid.Rows.Count > mainSource.Count AndAlso mainGrid.IsHandleCreated Then
                mainGrid.BeginInvoke(New MethodInvoker(Sub() mainSource.ResetBindings(False)))
            End If
        End Sub

        Private Sub UpdateFooter()
            Dim view = TryCast(_mainView, GridView)
            If view IsNot Nothing AndAlso view.OptionsView.ShowFooter Then footer.Text = view.FooterText()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            Rebuild()
        End Sub
    End Class
End Namespace
