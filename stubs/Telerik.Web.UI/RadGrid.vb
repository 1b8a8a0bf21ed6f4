' Stand-in for Telerik's RadGrid (see Controls.vb). Binding, paging and sorting are done for real;
' client settings (reorder, resizing, selecting, row hover), grouping, skins, the status bar, the
' pager mode and the filter menu's look are client-side work of that library and are only held.

Namespace Telerik.Web.UI
    Public Class RadGrid
        Inherits WebControl
        Implements IPostBackEventHandler

        ''' <summary>Raised on every request, after the postback events, before the rows are built.</summary>
        Public Event NeedDataSource(ByVal sender As Object, ByVal e As GridNeedDataSourceEventArgs)

        Public Property DataSource As Object
        Public Property AllowPaging As Boolean
        Public Property AllowSorting As Boolean
        Public Property ShowStatusBar As Boolean
        Public Property Skin As String
        Public Property AutoGenerateColumns As Boolean
        Public ReadOnly Property MasterTableView As New GridTableView()
        Public ReadOnly Property GroupingSettings As New GridGroupingSettings()
        Public ReadOnly Property ClientSettings As New GridClientSettings()
        Public ReadOnly Property FilterMenu As New GridFilterMenu()

        ''' <summary>Kept in view state, so a page size set on the first request holds on postbacks.</summary>
        Public Property PageSize As Integer
            Get
                Return If(ViewState("PageSize"), 10)
            End Get
            Set(ByVal value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        ''' <summary>"Page$N" shows page N (from 0); "Sort$E" sorts by E, ascending first, descending on the next click.</summary>
        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim parts As String() = eventArgument.Split(New Char() {"$"c}, 2)
            If parts(0) = "Page" Then
                ViewState("PageIndex") = CInt(parts(1))
            ElseIf parts(0) = "Sort" Then
                ' Each click alternates between ascending and descending, so this stub never
                ' clears a sort; Telerik's RadGrid with its default natural sort goes ascending,
                ' descending, then unsorted on the third click.
                ViewState("SortDescending") = parts(1) = CStr(ViewState("SortExpression")) AndAlso Not CBool(ViewState("SortDescending"))
                ViewState("SortExpression") = parts(1)
            End If
        End Sub

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            ' This stub raises the event on every request, postbacks included. Telerik's RadGrid
            ' raises it only when it must rebind, such as on first load or after paging or
            ' sorting.
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs())
            Dim source As Object = DataSource
            If TypeOf source Is IListSource Then source = DirectCast(source, IListSource).GetList()
            Dim records As IEnumerable(Of Object) = DirectCast(source, IEnumerable).Cast(Of Object)()
            Dim columns As GridColumnCollection = MasterTableView.Columns

            Dim sortExpression As String = CStr(ViewState("SortExpression"))
            If sortExpression IsNot Nothing Then
                Dim sortColumn As GridTemplateColumn = columns.First(Function(column) column.SortExpression = sortExpression)
                Dim key As Func(Of Object, Object) = Function(record) SortKey(record, sortColumn)
                records = If(CBool(ViewState("SortDescending")), records.OrderByDescending(key), records.OrderBy(key))
            End If
            Dim rows As List(Of Object) = records.ToList()
            Dim count As Integer = rows.Count
            Dim pageIndex As Integer = CInt(ViewState("PageIndex"))
            Dim first As Integer = 0
            If AllowPaging Then
                first = pageIndex * PageSize
                rows = rows.Skip(first).Take(PageSize).ToList()
            End If

            ' This stub renders a plain table with a header row and a pager row of text links,
            ' without the rg class names and pager controls that Telerik's RadGrid renders.
            Dim table As New Table()
            Controls.Clear()
            Controls.Add(table)
            Dim header As New TableHeaderRow()
            table.Rows.Add(header)
            For Each column As GridTemplateColumn In columns
                Dim text As String = HttpUtility.HtmlEncode(column.HeaderText)
                If AllowSorting Then text = PostBackLink(text, "Sort$" & column.SortExpression)
                header.Cells.Add(New TableHeaderCell() With {.Text = text})
            Next
            For i As Integer = 0 To rows.Count - 1
                Dim item As New GridItem(rows(i), first + i, i)
                table.Rows.Add(item)
                For Each column As GridTemplateColumn In columns
                    Dim cell As New TableCell()
                    item.Cells.Add(cell)
                    column.ItemTemplate.InstantiateIn(cell)
                Next
                item.DataBind()
            Next
            If AllowPaging Then
                Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(count / PageSize)))
                Dim links As New List(Of String)
                For page As Integer = 0 To pageCount - 1
                    links.Add(If(page = pageIndex, CStr(page + 1), PostBackLink(CStr(page + 1), "Page$" & page)))
                Next
                Dim pager As New TableRow()
                table.Rows.Add(pager)
                pager.Cells.Add(New TableCell() With {.ColumnSpan = columns.Count, .Text = String.Join(" ", links)})
            End If
        End Sub

        ''' <summary>The record's value for the column's SortExpression, as the column's DataType, so dates sort as dates.</summary>
        Private Shared Function SortKey(ByVal record As Object, ByVal column As GridTemplateColumn) As Object
            Dim value As Object = DataBinder.Eval(record, column.SortExpression)
            If column.DataType Is Nothing OrElse IsDBNull(value) Then Return value
            Return Convert.ChangeType(value, column.DataType)
        End Function

        Private Function PostBackLink(ByVal text As String, ByVal argument As String) As String
            Return "<a href=""" & Page.ClientScript.GetPostBackClientHyperlink(Me, argument) & """>" & text & "</a>"
        End Function
    End Class

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>One row of records: the naming container its templates bind in.</summary>
    Public Class GridItem
        Inherits TableRow
        Implements INamingContainer, IDataItemContainer

        Public Sub New(ByVal dataItem As Object, ByVal dataItemIndex As Integer, ByVal displayIndex As Integer)
            Me.DataItem = dataItem
            Me.DataItemIndex = dataItemIndex
            Me.DisplayIndex = displayIndex
        End Sub

        Public ReadOnly Property DataItem As Object Implements IDataItemContainer.DataItem
        Public ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex
        Public ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
    End Class

    Public Class GridTableView
        Public Property AllowFilteringByColumn As Boolean
        Public ReadOnly Property PagerStyle As New GridPagerStyle()
        Public ReadOnly Property Columns As New GridColumnCollection()
    End Class

    Public Class GridPagerStyle
        Public Property Mode As GridPagerMode
    End Class

    Public Enum GridPagerMode
        Advanced
    End Enum

    Public Class GridColumnCollection
        Inherits List(Of GridTemplateColumn)
    End Class

    Public Class GridTemplateColumn
        Public Property ItemTemplate As ITemplate
        Public Property DataField As String
        Public Property UniqueName As String
        Public Property SortExpression As String
        Public Property HeaderText As String
        Public Property DataType As Type
        Public ReadOnly Property ItemStyle As New TableItemStyle()
    End Class

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean
    End Class

    Public Class GridClientSettings
        Public Enum GridColumnsReorderMethod
            Reorder
        End Enum

        Public Property AllowColumnsReorder As Boolean
        Public Property ReorderColumnsOnClient As Boolean
        Public Property ColumnsReorderMethod As GridColumnsReorderMethod
        Public Property EnableRowHoverStyle As Boolean
        Public ReadOnly Property Selecting As New GridSelecting()
        Public ReadOnly Property Resizing As New GridResizing()
    End Class

    Public Class GridSelecting
        Public Property AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
        Public Property AllowColumnResize As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
        Public Property ClipCellContentOnResize As Boolean
        Public Property EnableRealTimeResize As Boolean
    End Class

    Public Class GridFilterMenu
        Public Property Skin As String
        Public Property EnableTheming As Boolean
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
        ''' <summary>The filter functions' menu items; filtering is off on this page, so none are made.</summary>
        Public ReadOnly Property Items As New List(Of MenuItem)()
    End Class

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    Public Enum AnimationType
        OutQuint
    End Enum
End Namespace
