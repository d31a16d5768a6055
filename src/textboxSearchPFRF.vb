Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.SqlClient
''' <summary>
''' Provides a lookup text box whose drop-down lists matching values from one column of a database
''' table. One of the InitControl methods must run first, because it stores the connection and fills
''' the query strings that every other method reads. Opening the popup runs Search, which fills the
''' grid with values that start with the typed text. Clicking or moving through the grid copies the
''' chosen value into the text box. PageUp and PageDown step to the neighbouring stored value, and a
''' double-click or Enter in the grid closes the popup; those two paths, and the paging keys, raise
''' KeyChange.
''' </summary>
Public Class textboxSearchPFRF
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised with the trimmed text after paging, after a grid double-click and after Enter in the
    ''' grid. A plain click or a row-focus change updates the text without raising it.
    ''' </summary>
    Public Event KeyChange(ByVal key As String) 'To handle call back
    ''' <summary>
    ''' Spliced as text into the search template, so every search built from the templates returns
    ''' at most 50 rows.
    ''' </summary>
    Const ROW_IN_PAGE As String = "50"
    ''' <summary>
    ''' In the templates, _@FILED and _@TABLE are replaced once by an InitControl method, and _@KEY
    ''' is replaced on each call with the trimmed text box value. The + '%' turns the filter into a
    ''' starts-with match.
    ''' </summary>
    Dim SearchQueryTemplate As String = "SELECT TOP " & ROW_IN_PAGE & " _@FILED FROM _@TABLE WHERE _@FILED LIKE '_@KEY' + '%' ORDER BY _@FILED"
    Dim CountItemTemplate As String = "SELECT COUNT(*) ITEM_COUNT FROM _@TABLE WHERE _@FILED LIKE '_@KEY' + '%'"
    Dim GetTopQryTemplate As String = "SELECT TOP 1 _@FILED FROM _@TABLE  ORDER BY _@FILED ASC"
    ''' <summary>
    ''' Finds the smallest value strictly greater than the current text. This is how GetUp steps
    ''' forward through the sorted column.
    ''' </summary>
    Dim GetUpQryTemplate As String = "SELECT TOP 1 _@FILED FROM _@TABLE WHERE _@FILED > '_@KEY' ORDER BY _@FILED ASC"
    Dim GetLastQryTemplate As String = "SELECT TOP 1 _@FILED FROM _@TABLE ORDER BY _@FILED DESC"
    ''' <summary>
    ''' Finds the largest value strictly less than the current text. This is how GetDown steps
    ''' backward.
    ''' </summary>
    Dim GetDownQryTemplate As String = "SELECT TOP 1 _@FILED FROM _@TABLE WHERE _@FILED < '_@KEY' ORDER BY _@FILED DESC"
    ''' <summary>
    ''' Returns a row only when a value equals the text exactly, so IsDataExist can test whether a
    ''' row was found.
    ''' </summary>
    Dim IsExistQryTemplate As String = "SELECT _@FILED FROM _@TABLE WHERE _@FILED = '_@KEY'"
    Dim SearchQuery As String = ""
    Dim CountItem As String = ""
    Dim GetTopQry As String = ""
    Dim GetUpQry As String = ""
    Dim GetLastQry As String = ""
    Dim GetDownQry As String = ""
    Dim IsExistQry As String = ""
    Dim DBField As String = ""
    Dim DBTable As String = ""
    ''' <summary>
    ''' Reused for every search and cleared before each fill. It is also the grid's data source, so
    ''' the grid cell lookups read from it.
    ''' </summary>
    Private SearchDT As New DataTable
    ''' <summary>
    ''' Supplied by the caller. Each query method opens and closes it around one command, so it must
    ''' be closed whenever one of those methods starts.
    ''' </summary>
    Private SearchSqlconn As SqlConnection
    ''' <summary>
    ''' Stays True while the grid is refilled, so FocusedRowChanged ignores the focus moves caused
    ''' by rebinding and does not overwrite the typed text.
    ''' </summary>
    Private DataUpdating As Boolean = False
    ''' <summary>
    ''' Delegates to the inner popup text box, so reading or setting Text on the control changes
    ''' what is searched.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return popupTextbox.Text
        End Get
        Set(ByVal value As String)
            popupTextbox.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Set False only by InitControlDisableKeyUp. That switches off PageUp and PageDown navigation
    ''' in the KeyUp handler.
    ''' </summary>
    Private UseKeyPageUpDown As Boolean = True

    ''' <summary>
    ''' Lists up to 50 matching values and then counts every match, so the label can show both
    ''' numbers. Any database error is shown in a message box and leaves the grid as it was after
    ''' the clear.
    ''' </summary>
    Private Sub Search()
        Try

            Dim CountCommand As SqlCommand
            Dim DataSetter As SqlDataAdapter

            SearchSqlconn.Open()

            'do search
            DataSetter = New SqlDataAdapter
            DataSetter.SelectCommand = SearchSqlconn.CreateCommand
            ' Doubling each single quote keeps a quote in the typed text as a literal character
            ' inside the quoted SQL string.
            DataSetter.SelectCommand.CommandText = SearchQuery.Replace("_@KEY", popupTextbox.Text.Trim().Replace("'", "''"))

            ' Without this clear, Fill would add the new rows to the rows from the previous
            ' search.
            SearchDT.Clear()

            ' Guards the fill and rebind. Finally also resets the flag, so an exception cannot
            ' leave it set.
            DataUpdating = True

            DataSetter.Fill(SearchDT)
            GridControl1.DataSource = SearchDT
            GridView1.PopulateColumns(SearchDT)
            DataUpdating = False


            Dim CurrentItemCount As Integer = 0
            Dim ItemInPage As Integer = SearchDT.Rows.Count


            ' The count query uses the same key as the search, but it has no TOP, so it returns
            ' the full number of matches.
            CountCommand = SearchSqlconn.CreateCommand
            CountCommand.CommandText = CountItem.Replace("_@KEY", popupTextbox.Text.Trim().Replace("'", "''"))

            Dim rdr As SqlDataReader = CountCommand.ExecuteReader
            If rdr.Read Then
                CurrentItemCount = rdr("ITEM_COUNT")
            End If

            ' For example, if 132 rows match, the label reads "List Top 50 Items of 132 Items
            ' Found".
            LblCount.Text = "List Top " & ItemInPage & " Items of " & CurrentItemCount.ToString & " Items Found"

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            DataUpdating = False
            ' Closes the connection on both the success path and the error path, so the next query
            ' method can open it again.
            SearchSqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the smallest value in the column, or an empty string if the table is empty or the
    ''' query fails. GetUp uses it as the wrap-around target.
    ''' </summary>
    Private Function GetTop() As String
        Dim ReturnValue As String = ""
        Try

            SearchSqlconn.Open()
            Dim getTopSqlCommand As SqlCommand = SearchSqlconn.CreateCommand
            getTopSqlCommand.CommandText = GetTopQry

            Dim rdr As SqlDataReader = getTopSqlCommand.ExecuteReader
            If rdr.Read Then
                ReturnValue = rdr(DBField).ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Moves forward. For stored values A, B and C, text "B" gives "C". Text "C" finds nothing
    ''' greater, so the result falls back to GetTop and wraps to "A".
    ''' </summary>
    Private Function GetUp() As String
        Dim ReturnValue As String = ""
        Try

            SearchSqlconn.Open()
            Dim getUpSqlCommand As SqlCommand = SearchSqlconn.CreateCommand
            getUpSqlCommand.CommandText = GetUpQry.Replace("_@KEY", popupTextbox.Text.Trim().Replace("'", "''"))

            Dim rdr As SqlDataReader = getUpSqlCommand.ExecuteReader
            If rdr.Read Then
                ReturnValue = rdr(DBField).ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try

        ' An empty result means either no greater value or a failed query, and both cases wrap to
        ' the first value.
        If ReturnValue = "" Then
            ReturnValue = GetTop()
        End If
        Return ReturnValue
    End Function

    Private Function GetLast() As String
        Dim ReturnValue As String = ""
        Try

            SearchSqlconn.Open()
            Dim getLastSqlCommand As SqlCommand = SearchSqlconn.CreateCommand
            getLastSqlCommand.CommandText = GetLastQry

            Dim rdr As SqlDataReader = getLastSqlCommand.ExecuteReader
            If rdr.Read Then
                ReturnValue = rdr(DBField).ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Moves backward and mirrors GetUp. For values A, B and C, text "B" gives "A", and text "A"
    ''' wraps to GetLast, which returns "C".
    ''' </summary>
    Private Function GetDown() As String

        Dim ReturnValue As String = ""
        Try

            SearchSqlconn.Open()
            Dim getDownSqlCommand As SqlCommand = SearchSqlconn.CreateCommand
            getDownSqlCommand.CommandText = GetDownQry.Replace("_@KEY", popupTextbox.Text.Trim().Replace("'", "''"))

            Dim rdr As SqlDataReader = getDownSqlCommand.ExecuteReader
            If rdr.Read Then
                ReturnValue = rdr(DBField).ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try

        ' When nothing is smaller, or the query fails, the result wraps to the largest value in
        ' the column.
        If ReturnValue = "" Then
            ReturnValue = GetLast()
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns True when a row equals the trimmed text exactly. A query error is shown in a message
    ''' box and gives False.
    ''' </summary>
    Public Function IsDataExist() As Boolean

        Dim ReturnValue As Boolean = False
        Try

            SearchSqlconn.Open()
            Dim isExistSqlCommand As SqlCommand = SearchSqlconn.CreateCommand
            isExistSqlCommand.CommandText = IsExistQry.Replace("_@KEY", popupTextbox.Text.Trim().Replace("'", "''"))

            Dim rdr As SqlDataReader = isExistSqlCommand.ExecuteReader
            If rdr.Read Then
                ReturnValue = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' The basic setup: one column is searched, listed and navigated. It substitutes the column and
    ''' table into each template and leaves _@KEY for the call-time replacement.
    ''' </summary>
    Public Sub InitControl(ByVal SqlConn As SqlConnection, ByVal DB_Field As String, ByVal DB_Table As String)
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = SearchQueryTemplate.Replace("_@FILED", DBField)
        SearchQuery = SearchQuery.Replace("_@TABLE", DBTable)
        CountItem = CountItemTemplate.Replace("_@FILED", DBField)
        CountItem = CountItem.Replace("_@TABLE", DBTable)

        GetTopQry = GetTopQryTemplate.Replace("_@FILED", DBField)
        GetTopQry = GetTopQry.Replace("_@TABLE", DBTable)
        GetUpQry = GetUpQryTemplate.Replace("_@FILED", DBField)
        GetUpQry = GetUpQry.Replace("_@TABLE", DBTable)
        GetLastQry = GetLastQryTemplate.Replace("_@FILED", DBField)
        GetLastQry = GetLastQry.Replace("_@TABLE", DBTable)
        GetDownQry = GetDownQryTemplate.Replace("_@FILED", DBField)
        GetDownQry = GetDownQry.Replace("_@TABLE", DBTable)
        IsExistQry = IsExistQryTemplate.Replace("_@FILED", DBField)
        IsExistQry = IsExistQry.Replace("_@TABLE", DBTable)
    End Sub

    ''' <summary>
    ''' Here the search query lists two columns, the key column PKey followed by DB_Field, while
    ''' filtering and sorting on PKey. The count, navigation and existence queries work on PKey
    ''' alone. DBField holds PKey, so grid clicks copy the key value into the text box.
    ''' </summary>
    Public Sub InitControl(ByVal SqlConn As SqlConnection, ByVal PKey As String, ByVal DB_Field As String, ByVal DB_Table As String)
        SearchSqlconn = SqlConn
        DBField = PKey
        DBTable = DB_Table
        SearchQuery = SearchQueryTemplate.Replace("_@FILED FROM", "_@FILED, _@SELECT_FILED FROM").Replace("_@SELECT_FILED", DB_Field)
        SearchQuery = SearchQuery.Replace("_@FILED", PKey)
        SearchQuery = SearchQuery.Replace("_@TABLE", DBTable)
        CountItem = CountItemTemplate.Replace("_@SELECT_FILED", DB_Field)
        CountItem = CountItem.Replace("_@FILED", PKey)
        CountItem = CountItem.Replace("_@TABLE", DBTable)

        GetTopQry = GetTopQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetTopQry = GetTopQry.Replace("_@FILED", PKey)
        GetTopQry = GetTopQry.Replace("_@TABLE", DBTable)
        GetUpQry = GetUpQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetUpQry = GetUpQry.Replace("_@FILED", PKey)
        GetUpQry = GetUpQry.Replace("_@TABLE", DBTable)
        GetLastQry = GetLastQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetLastQry = GetLastQry.Replace("_@FILED", PKey)
        GetLastQry = GetLastQry.Replace("_@TABLE", DBTable)
        GetDownQry = GetDownQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetDownQry = GetDownQry.Replace("_@FILED", PKey)
        GetDownQry = GetDownQry.Replace("_@TABLE", DBTable)
        IsExistQry = IsExistQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        IsExistQry = IsExistQry.Replace("_@FILED", PKey)
        IsExistQry = IsExistQry.Replace("_@TABLE", DBTable)
    End Sub

    ''' <summary>
    ''' Lists each distinct value only once. That suits a column that holds repeated values.
    ''' </summary>
    Public Sub InitControlDistinct(ByVal SqlConn As SqlConnection, ByVal DB_Field As String, ByVal DB_Table As String)
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = "SELECT DISTINCT TOP 50 _@FILED FROM _@TABLE WHERE _@FILED LIKE '_@KEY' + '%' ORDER BY _@FILED".Replace("_@FILED", DBField)
        SearchQuery = SearchQuery.Replace("_@TABLE", DBTable)
        ' Both replacements are needed. The first rewrites COUNT(*) to COUNT(DISTINCT _@FILED),
        ' and the second fills every _@FILED placeholder, including the one just added, so the
        ' count matches the distinct list.
        CountItem = CountItemTemplate.Replace("COUNT(*)", "COUNT(DISTINCT _@FILED)").Replace("_@FILED", DBField)
        CountItem = CountItem.Replace("_@TABLE", DBTable)

        GetTopQry = GetTopQryTemplate.Replace("_@FILED", DBField)
        GetTopQry = GetTopQry.Replace("_@TABLE", DBTable)
        GetUpQry = GetUpQryTemplate.Replace("_@FILED", DBField)
        GetUpQry = GetUpQry.Replace("_@TABLE", DBTable)
        GetLastQry = GetLastQryTemplate.Replace("_@FILED", DBField)
        GetLastQry = GetLastQry.Replace("_@TABLE", DBTable)
        GetDownQry = GetDownQryTemplate.Replace("_@FILED", DBField)
        GetDownQry = GetDownQry.Replace("_@TABLE", DBTable)
        IsExistQry = IsExistQryTemplate.Replace("_@FILED", DBField)
        IsExistQry = IsExistQry.Replace("_@TABLE", DBTable)
    End Sub

    ''' <summary>
    ''' Takes ready-made SQL for every operation. Any query that should filter on the typed text
    ''' must itself contain _@KEY, because only that placeholder is replaced at call time. The
    ''' search result must also contain a column named DB_Field for the grid selection to work.
    ''' </summary>
    Public Sub InitControlCustom(ByVal SqlConn As SqlConnection, ByVal DB_Field As String, ByVal DB_Table As String, ByVal Search_Query As String, ByVal Count_Item As String, ByVal GetTop_Qry As String, ByVal GetUp_Qry As String, ByVal GetLast_Qry As String, ByVal GetDown_Qry As String, ByVal IsExist_Qry As String)
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = Search_Query
        CountItem = Count_Item
        GetTopQry = GetTop_Qry
        GetUpQry = GetUp_Qry
        GetLastQry = GetLast_Qry
        GetDownQry = GetDown_Qry
        IsExistQry = IsExist_Qry
    End Sub
    ''' <summary>
    ''' Sets only the search and count queries and turns off page-key navigation, so the GetUp and
    ''' GetDown queries are never needed on this path.
    ''' </summary>
    Public Sub InitControlDisableKeyUp(ByVal SqlConn As SqlConnection, ByVal DB_Field As String, ByVal DB_Table As String, ByVal Search_Query As String, ByVal Count_Item As String)
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = Search_Query
        CountItem = Count_Item
        UseKeyPageUpDown = False
    End Sub

    ''' <summary>
    ''' PageUp goes to the previous, smaller value through GetDown, and PageDown goes to the next,
    ''' larger value through GetUp. Each key then raises KeyChange with the new text.
    ''' </summary>
    Private Sub PopUpTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles popupTextbox.KeyUp
        If UseKeyPageUpDown Then
            If e.KeyData = Keys.PageUp Then
                popupTextbox.Text = GetDown()
                RaiseEvent KeyChange(popupTextbox.Text.Trim)
            ElseIf e.KeyData = Keys.PageDown Then
                popupTextbox.Text = GetUp()
                RaiseEvent KeyChange(popupTextbox.Text.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt from the current text each time the popup opens.
    ''' </summary>
    Private Sub PopUpTextBox_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles popupTextbox.Popup
        Search()
    End Sub

    ''' <summary>
    ''' Copies the clicked row's value into the text box without raising KeyChange. The row-count
    ''' check stops it from reading a focused row in an empty result.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridControl1.IsFocused AndAlso SearchDT.Rows.Count > 0 Then
            popupTextbox.Text = GridView1.GetFocusedRowCellValue(DBField).ToString()
        End If
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Applies only when the grid itself has focus, no refill is under way, and the handle
        ' differs from -999999. This keeps programmatic focus changes from replacing the user's
        ' text.
        If GridControl1.IsFocused And Not DataUpdating AndAlso e.FocusedRowHandle <> -999999 Then
            popupTextbox.Text = GridView1.GetFocusedRowCellValue(DBField).ToString()
        End If
    End Sub

    ''' <summary>
    ''' Selects the row's value, closes the popup, and reports the new text through KeyChange.
    ''' </summary>
    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        If GridControl1.IsFocused AndAlso SearchDT.Rows.Count > 0 Then
            popupTextbox.Text = GridView1.GetFocusedRowCellValue(DBField).ToString()
            popupTextbox.ClosePopup()
            RaiseEvent KeyChange(popupTextbox.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts whatever the text box already holds, which was set by the last click or focus
    ''' change, then closes the popup and raises KeyChange.
    ''' </summary>
    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
        If e.KeyCode = Keys.Enter Then
            popupTextbox.ClosePopup()
            RaiseEvent KeyChange(popupTextbox.Text.Trim)
        End If
    End Sub

End Class
