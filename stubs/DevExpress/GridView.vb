' Stand-in for the grid's columns and views: a GridView lays its columns and options onto a DataGridView.
Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
    End Class

    Public Class GridColumn
        Friend View As GridView

        Public Sub New()
            SummaryItem = New GridColumnSummaryItem(Me)
        End Sub

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property GroupIndex As Integer = -1
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly view As GridView

        Friend Sub New(view As GridView)
            Me.view = view
        End Sub

        ' The column of a field.
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) c.FieldName = fieldName)
            End Get
        End Property

        Public Function ColumnByName(name As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) c.Name = name)
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = view
            MyBase.InsertItem(index, item)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class BaseView
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property GridControl As GridControl

        ''' <summary>
        ''' BeginInit holds nothing back here, while the library's view defers its updates until
        ''' EndInit; only EndInit acts, by rebuilding the grid the view belongs to.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If GridControl IsNot Nothing Then GridControl.Rebuild()
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Class ValidateRowEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, row As Object)
            Me.RowHandle = rowHandle
            Me.Row = row
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    ' A grid text cell that also reads numbers typed with group separators, such as "1,500".
    Friend Class GridTextCell
        Inherits DataGridViewTextBoxCell

        Friend Shared Function AsNumber(text As Object, valueType As Type) As Object
            Dim code = If(valueType Is Nothing, TypeCode.Empty, Type.GetTypeCode(valueType))
            Dim d As Decimal
            If code < TypeCode.SByte OrElse code > TypeCode.Decimal OrElse
                    Not Decimal.TryParse(Convert.ToString(text), Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) Then Return Nothing
            Return Convert.ChangeType(d, valueType)
        End Function

        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle,
                                                      formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
            Dim type = If(OwningColumn Is Nothing, ValueType, OwningColumn.ValueType)
            If Convert.ToString(formattedValue) = "" AndAlso type IsNot GetType(String) Then Return DBNull.Value
            Return If(AsNumber(formattedValue, type), MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter))
        End Function
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class GridOptionsDetail
        Public Property ShowDetailTabs As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridOptionsPrint
        Public Property UsePrintStyles As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowPreviewLines As Boolean = True
    End Class

    ' Columns, options and events of a grid; the GridControl gives it a DataGridView and a BindingSource to drive.
    Public Class GridView
        Inherits BaseView
        Private Const InvalidRowHandle As Integer = Integer.MinValue
        Private dgv As DataGridView
        Private source As BindingSource
        Private lastRowHandle As Integer = InvalidRowHandle
        Private editedRow As Object
        Private ReadOnly tip As New ToolTip
        Public Event Click As EventHandler
        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event ValidateRow(sender As Object, e As ValidateRowEventArgs)
        Public Event ValidatingEditor(sender As Object, e As BaseContainerValidateEditorEventArgs)

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property ChildGridLevelName As String = ""
        Public Property PaintStyleName As String = ""

        ' Shows the view on a grid: its columns (grouped ones first), editing options and colours.
        Friend Sub Attach(grid As DataGridView, list As BindingSource, allowAddRemove As Boolean)
            If dgv IsNot grid Then
                dgv = grid
                AddHandler grid.Click, Sub() RaiseEvent Click(Me, EventArgs.Empty)
                AddHandler grid.CellFormatting, AddressOf FormatCell
                AddHandler grid.CellPainting, AddressOf PaintCheck
                AddHandler grid.CellValidating, AddressOf CheckEditor
                AddHandler grid.CellValueChanged, Sub(sender, e) If e.RowIndex >= 0 AndAlso e.RowIndex < source.Count Then editedRow = source.List(e.RowIndex)
                AddHandler grid.CurrentCellChanged, AddressOf CurrentCellMoved
                AddHandler grid.DataError, AddressOf DataError
                ' Leaving the grid posts the edited row to its DataRow, so a Save button sees the change.
                AddHandler grid.Leave, Sub() If grid.EndEdit() Then source.EndEdit()
            End If
            If source IsNot list Then
                source = list
                AddHandler list.CurrentChanged, AddressOf CurrentChanged
            End If
            If Columns.Count = 0 Then AddColumns(list.GetItemProperties(Nothing))

            grid.ReadOnly = Not OptionsBehavior.Editable
            ' Rows are appended by the navigator: Mono's new-row line loses rows that a reload adds to the list.
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = OptionsBehavior.Editable AndAlso allowAddRemove
            grid.RowHeadersVisible = OptionsView.ShowIndicator
            grid.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
            grid.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            grid.Columns.Clear()
            ' Grouping here is only a sort plus the blanking of repeated values in FormatCell:
            ' grouped columns lead as ordinary columns, while the library draws group rows and
            ' takes grouped columns out of the column headers.
            Dim grouped = Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).ToList()
            Dim shown = Columns.Where(Function(c) c.GroupIndex < 0 AndAlso (c.Visible OrElse c.VisibleIndex >= 0)).
                OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex))
            For Each c In grouped.Concat(shown)
                Dim col As New DataGridViewTextBoxColumn With {.CellTemplate = New GridTextCell}
                col.DataPropertyName = c.FieldName
                Dim field = list.GetItemProperties(Nothing).Find(c.FieldName, True)
                If field IsNot Nothing Then col.ValueType = field.PropertyType
                col.HeaderText = If(c.Caption = "", c.FieldName, c.Caption)
                col.Width = c.Width
                col.ReadOnly = Not c.OptionsColumn.AllowEdit
                col.Tag = c
                grid.Columns.Add(col)
            Next
            If grouped.Count > 0 Then list.Sort = String.Join(", ", grouped.Select(Function(c) c.FieldName))

            Dim a = Appearance
            a.Row.ApplyTo(grid.DefaultCellStyle)
            a.HeaderPanel.ApplyTo(grid.ColumnHeadersDefaultCellStyle)
            grid.EnableHeadersVisualStyles = a.HeaderPanel.BackColor.IsEmpty
            If a.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center Then
                grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            If a.SelectedRow.BackColor.A = 255 Then grid.DefaultCellStyle.SelectionBackColor = a.SelectedRow.BackColor
            If a.Empty.BackColor.A = 255 Then grid.BackgroundColor = a.Empty.BackColor
            If a.VertLine.BackColor.A = 255 Then grid.GridColor = a.VertLine.BackColor
            grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            grid.RowTemplate.Height = If(a.Row.Font, grid.Font).Height + 8
            For Each r As DataGridViewRow In grid.Rows
                r.Height = grid.RowTemplate.Height
            Next
        End Sub

        Private Sub AddColumns(fields As PropertyDescriptorCollection)
            For Each p As PropertyDescriptor In fields
                If Not GetType(System.Collections.IList).IsAssignableFrom(p.PropertyType) Then
                    Columns.Add(New GridColumn With {.FieldName = p.Name, .Caption = p.Name, .Name = "col" & p.Name, .Visible = True, .VisibleIndex = Columns.Count})
                End If
            Next
        End Sub

        ' Makes one visible column for each field of the data source.
        Public Sub PopulateColumns(Optional dataSource As Object = Nothing)
            Columns.Clear()
            If dataSource IsNot Nothing Then AddColumns(ListBindingHelper.GetListItemProperties(dataSource))
            If GridControl IsNot Nothing Then GridControl.Rebuild()
        End Sub

        Public Sub ExpandAllGroups()
            ' Groups are always shown open.
        End Sub

        Public Sub BestFitColumns()
            If dgv IsNot Nothing AndAlso Not OptionsView.ColumnAutoWidth Then dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        Public ReadOnly Property FocusedColumn As GridColumn
            Get
                If dgv Is Nothing OrElse dgv.CurrentCell Is Nothing Then Return Nothing
                Return TryCast(dgv.CurrentCell.OwningColumn.Tag, GridColumn)
            End Get
        End Property

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            If source Is Nothing OrElse source.Current Is Nothing Then Return Nothing
            Return ValueOf(source.Current, fieldName)
        End Function

        Private Function ValueOf(item As Object, fieldName As String) As Object
            Dim p = source.GetItemProperties(Nothing).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(item))
        End Function

        Friend Function SumOf(fieldName As String) As Decimal
            Dim total As Decimal
            If source Is Nothing Then Return total
            For Each item In source.List
                Dim v = ValueOf(item, fieldName)
                If v IsNot Nothing AndAlso v IsNot DBNull.Value Then total += Convert.ToDecimal(v)
            Next
            Return total
        End Function

        ''' <summary>
        ''' All summaries go into one line as "Caption: value", five spaces apart, where the library
        ''' shows each under its own column. Since SummaryValue answers only Sum, a Count, Average,
        ''' Min or Max summary gets Nothing as its value, where the library computes it.
        ''' </summary>
        Friend Function FooterText() As String
            Return String.Join("     ", From c In Columns Where c.SummaryItem.SummaryType <> SummaryItemType.None
                                        Select c.Caption & ": " & FormatInfo.FormatValue(c.SummaryItem.DisplayFormat, c.SummaryItem.SummaryValue))
        End Function

        Private Sub CurrentChanged(sender As Object, e As EventArgs)
            Dim handle = If(source.Position < 0, InvalidRowHandle, source.Position)
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(lastRowHandle, handle))
            lastRowHandle = handle
        End Sub

        ' A grouped value is shown only on the first row of its group.
        Private Sub FormatCell(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim c = TryCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing OrElse e.RowIndex < 0 Then Return
            If c.GroupIndex >= 0 AndAlso e.RowIndex > 0 AndAlso e.RowIndex < source.Count AndAlso
                    Columns.Where(Function(g) g.GroupIndex >= 0 AndAlso g.GroupIndex <= c.GroupIndex).
                    All(Function(g) Object.Equals(ValueOf(source.List(e.RowIndex), g.FieldName), ValueOf(source.List(e.RowIndex - 1), g.FieldName))) Then
                e.Value = ""
                e.FormattingApplied = True
                Return
            End If
            Dim format = c.DisplayFormat.FormatString
            Dim edit = TryCast(c.ColumnEdit, RepositoryItemTextEdit)
            If format = "" AndAlso edit IsNot Nothing Then format = edit.DisplayFormat.FormatString
            If format <> "" Then
                e.Value = FormatInfo.FormatValue(format, e.Value)
                e.FormattingApplied = True
            End If
        End Sub

        ' A column with a check editor shows a box, ticked where the value is the editor's ValueChecked.
        Private Sub PaintCheck(sender As Object, e As DataGridViewCellPaintingEventArgs)
            ' Only the drawing imitates a check editor: the cell stays a text cell, so a click
            ' does not toggle its value as the library's check column does.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = TryCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim check = If(c Is Nothing, Nothing, TryCast(c.ColumnEdit, RepositoryItemCheckEdit))
            If check Is Nothing Then Return
            e.PaintBackground(e.ClipBounds, True)
            Dim box As New Rectangle(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13)
            ControlPaint.DrawCheckBox(e.Graphics, box, If(Object.Equals(e.Value, check.ValueChecked), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            e.Handled = True
        End Sub

        Private Sub CheckEditor(sender As Object, e As DataGridViewCellValidatingEventArgs)
            Dim cell = dgv(e.ColumnIndex, e.RowIndex)
            If Object.Equals(Convert.ToString(e.FormattedValue), Convert.ToString(cell.FormattedValue)) Then Return
            Dim args As New BaseContainerValidateEditorEventArgs(If(GridTextCell.AsNumber(e.FormattedValue, dgv.Columns(e.ColumnIndex).ValueType), e.FormattedValue))
            RaiseEvent ValidatingEditor(Me, args)
            cell.ErrorText = If(args.Valid, "", args.ErrorText)
            If Not args.Valid Then
                e.Cancel = True
                ShowError(args.ErrorText, dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False))
            End If
        End Sub

        ' A changed row is checked by ValidateRow when the focus leaves it; a refused row takes the focus back.
        Private Sub CurrentCellMoved(sender As Object, e As EventArgs)
            If editedRow Is Nothing OrElse dgv.CurrentCell Is Nothing Then Return
            Dim index = source.IndexOf(editedRow)
            If index = dgv.CurrentCell.RowIndex OrElse CheckEditedRow() Then Return
            Dim column = dgv.CurrentCell.ColumnIndex
            dgv.BeginInvoke(New MethodInvoker(Sub() dgv.CurrentCell = dgv(column, index)))
        End Sub

        Private Function CheckEditedRow() As Boolean
            Dim index = If(editedRow Is Nothing, -1, source.IndexOf(editedRow))
            If index < 0 Then
                editedRow = Nothing
                Return True
            End If
            Dim args As New ValidateRowEventArgs(index, editedRow)
            RaiseEvent ValidateRow(Me, args)
            dgv.Rows(index).ErrorText = If(args.Valid, "", args.ErrorText)
            If args.Valid Then
                editedRow = Nothing
            Else
                ' A refused row shows its ErrorText as a tooltip below the row for four seconds,
                ' where the library by default asks about it in a message box.
                ShowError(args.ErrorText, dgv.GetRowDisplayRectangle(index, False))
            End If
            Return args.Valid
        End Function

        Private Sub DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            If (e.Context And (DataGridViewDataErrorContexts.Commit Or DataGridViewDataErrorContexts.Parsing)) <> 0 AndAlso e.RowIndex >= 0 Then
                ShowError(e.Exception.Message, dgv.GetRowDisplayRectangle(e.RowIndex, False))
            End If
        End Sub

        Private Sub ShowError(text As String, near As Rectangle)
            tip.Show(text, dgv, near.Left, near.Bottom, 4000)
        End Sub
    End Class
End Namespace
