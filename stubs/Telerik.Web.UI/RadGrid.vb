' Stand-in for Telerik's RadGrid (commercial, not served): columns kept in OrderIndex order, rows
' bound through NeedDataSource or DataSource, data columns made from the bound table, and button
' columns whose image buttons post back an item command with the row's key values.
Imports System.Collections
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Enum GridButtonColumnType
        LinkButton
        PushButton
        ImageButton
    End Enum

    Public MustInherit Class GridColumn
        Public Property UniqueName As String
        Public Property Visible As Boolean = True
        Public Property OrderIndex As Integer
        Public Property HeaderText As String
        Public ReadOnly Property HeaderStyle As New TableItemStyle

        Friend MustOverride Function Cell_Html(Grid As RadGrid, Row As DataRow, Item_Index As Integer) As String
    End Class

    ''' <summary>The expand and row-indicator columns that lead every table view; never shown here.</summary>
    Public Class GridStructureColumn
        Inherits GridColumn

        Friend Sub New(Name As String)
            UniqueName = Name
            Visible = False
        End Sub

        Friend Overrides Function Cell_Html(Grid As RadGrid, Row As DataRow, Item_Index As Integer) As String
            Return ""
        End Function
    End Class

    Public Class GridBoundColumn
        Inherits GridColumn
        Public Property DataField As String

        Friend Overrides Function Cell_Html(Grid As RadGrid, Row As DataRow, Item_Index As Integer) As String
            Return HttpUtility.HtmlEncode(Convert.ToString(Row(DataField)))
        End Function
    End Class

    Public Class GridButtonColumn
        Inherits GridColumn
        Public Property Text As String
        Public Property ButtonType As GridButtonColumnType = GridButtonColumnType.LinkButton
        Public Property ImageUrl As String
        Public Property CommandName As String

        Friend Overrides Function Cell_Html(Grid As RadGrid, Row As DataRow, Item_Index As Integer) As String
            Dim Script As String = HttpUtility.HtmlAttributeEncode(Grid.Page.ClientScript.GetPostBackEventReference(Grid, CommandName & "$" & Item_Index))
            If ButtonType = GridButtonColumnType.ImageButton Then
                Return "<input type=""image"" src=""" & Grid.ResolveUrl(ImageUrl) & """ alt=""" & Text & """ title=""" & Text & """ onclick=""" & Script & ";return false;"" />"
            End If
            ' A PushButton column falls back to this link here, where the library renders a push
            ' button.
            Return "<a href=""#"" onclick=""" & Script & ";return false;"">" & Text & "</a>"
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)

        Private ReadOnly Owner As GridTableView

        Friend Sub New(Owner As GridTableView)
            Me.Owner = Owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            Owner.Number_Columns()
        End Sub
    End Class

    Public Class GridTableView
        Private ReadOnly Structure_Columns As GridColumn() = {New GridStructureColumn("ExpandColumn"), New GridStructureColumn("RowIndicator")}
        Private ReadOnly Auto_Columns As New List(Of GridBoundColumn)

        Public ReadOnly Property OwnerGrid As RadGrid
        Public ReadOnly Property Columns As GridColumnCollection
        Public Property DataKeyNames As String() = New String() {}

        Friend Sub New(Owner As RadGrid)
            OwnerGrid = Owner
            Columns = New GridColumnCollection(Me)
            Number_Columns()
        End Sub

        ''' <summary>The two structure columns, then the columns, then those made from the data.</summary>
        Public ReadOnly Property RenderColumns As GridColumn()
            Get
                Dim List As New List(Of GridColumn)(Structure_Columns)
                List.AddRange(Columns)
                List.AddRange(Auto_Columns)
                Return List.ToArray()
            End Get
        End Property

        Public Function GetColumnSafe(UniqueName As String) As GridColumn
            For Each Col As GridColumn In RenderColumns
                If String.Equals(Col.UniqueName, UniqueName, StringComparison.OrdinalIgnoreCase) Then Return Col
            Next
            Return Nothing
        End Function

        Public Sub Rebind()
            OwnerGrid.Rebind()
        End Sub

        Friend Sub Number_Columns()
            Dim All As GridColumn() = RenderColumns
            For I As Integer = 0 To All.Length - 1
                All(I).OrderIndex = I
            Next
        End Sub

        Friend Sub Make_Columns(Table As DataTable)
            For Each DC As DataColumn In Table.Columns
                If Not Auto_Columns.Exists(Function(C) C.DataField = DC.ColumnName) Then
                    Auto_Columns.Add(New GridBoundColumn With {.UniqueName = DC.ColumnName, .HeaderText = DC.ColumnName, .DataField = DC.ColumnName, .OrderIndex = RenderColumns.Length})
                End If
            Next
        End Sub
    End Class

    Public Class GridItem
        Public ReadOnly Property OwnerTableView As GridTableView
        Public ReadOnly Property ItemIndex As Integer

        Friend Sub New(OwnerTableView As GridTableView, ItemIndex As Integer)
            Me.OwnerTableView = OwnerTableView
            Me.ItemIndex = ItemIndex
        End Sub
    End Class

    Public Class GridDataItem
        Inherits GridItem

        Friend Sub New(OwnerTableView As GridTableView, ItemIndex As Integer)
            MyBase.New(OwnerTableView, ItemIndex)
        End Sub

        Public Function GetDataKeyValue(KeyName As String) As Object
            Return OwnerTableView.OwnerGrid.Key_Value(ItemIndex, KeyName)
        End Function
    End Class

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    Public Class GridCommandEventArgs
        Inherits EventArgs

        Public Sub New(CommandName As String, Item As GridItem)
            Me.CommandName = CommandName
            Me.Item = Item
        End Sub

        Public ReadOnly Property CommandName As String
        Public ReadOnly Property Item As GridItem
    End Class

    Public Class RadGrid
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Event NeedDataSource(sender As Object, e As GridNeedDataSourceEventArgs)
        Public Event ItemCommand(sender As Object, e As GridCommandEventArgs)

        Public ReadOnly Property MasterTableView As GridTableView
        Public Property DataSource As Object

        Private Rows As DataTable
        Private Is_Bound As Boolean

        Public Sub New()
            MasterTableView = New GridTableView(Me)
        End Sub

        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs)
            ' Only a DataTable binds in this stub, so a DataView, DataSet or list that the library
            ' would accept shows as an empty grid.
            Rows = If(TryCast(DataSource, DataTable), New DataTable)
            MasterTableView.Make_Columns(Rows)

            ' The key values of each row stay in view state for the item commands of the next postback.
            Dim Keys As New ArrayList
            For Each Row As DataRow In Rows.Rows
                Dim Row_Keys As New Hashtable
                For Each Key_Name As String In MasterTableView.DataKeyNames
                    If Rows.Columns.Contains(Key_Name) Then Row_Keys(Key_Name) = Convert.ToString(Row(Key_Name))
                Next
                Keys.Add(Row_Keys)
            Next
            ViewState("Keys") = Keys
            Is_Bound = True
        End Sub

        Friend Function Key_Value(Item_Index As Integer, Key_Name As String) As Object
            Dim Keys As ArrayList = CType(ViewState("Keys"), ArrayList)
            If Keys Is Nothing OrElse Item_Index < 0 OrElse Item_Index >= Keys.Count Then Return Nothing
            Return CType(Keys(Item_Index), Hashtable)(Key_Name)
        End Function

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim Parts As String() = eventArgument.Split("$"c)
            RaiseEvent ItemCommand(Me, New GridCommandEventArgs(Parts(0), New GridDataItem(MasterTableView, CInt(Parts(1)))))
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            If Not Is_Bound Then Rebind()
            Page.ClientScript.GetPostBackEventReference(Me, "")
            MyBase.OnPreRender(e)
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            Dim Shown As New List(Of GridColumn)
            For Each Col As GridColumn In MasterTableView.RenderColumns
                If Col.Visible Then Shown.Add(Col)
            Next
            Shown = Shown.OrderBy(Function(C) C.OrderIndex).ToList()

            writer.Write("<table id=""" & ClientID & """ class=""rgMasterTable""><thead><tr>")
            For Each Col As GridColumn In Shown
                Dim Style As String = ""
                If Not Col.HeaderStyle.Width.IsEmpty Then Style &= "width:" & Col.HeaderStyle.Width.ToString() & ";"
                If Not Col.HeaderStyle.Font.Size.IsEmpty Then Style &= "font-size:" & Col.HeaderStyle.Font.Size.ToString() & ";"
                writer.Write("<th style=""" & Style & """>" & HttpUtility.HtmlEncode(Col.HeaderText) & "</th>")
            Next
            writer.Write("</tr></thead><tbody>")
            If Rows.Rows.Count = 0 Then
                ' The empty-grid message is fixed here, while the library takes it from the table
                ' view's NoMasterRecordsText.
                writer.Write("<tr class=""rgNoRecords""><td colspan=""" & Math.Max(Shown.Count, 1) & """>رکوردی برای نمایش وجود ندارد</td></tr>")
            Else
                For I As Integer = 0 To Rows.Rows.Count - 1
                    writer.Write("<tr>")
                    For Each Col As GridColumn In Shown
                        writer.Write("<td>" & Col.Cell_Html(Me, Rows.Rows(I), I) & "</td>")
                    Next
                    writer.Write("</tr>")
                Next
            End If
            writer.Write("</tbody></table>")
        End Sub

    End Class

End Namespace
