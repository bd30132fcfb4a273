' Wraps one drop-down list, passing its change events on under the control's own event names and
' exposing its size, enabled state, text and selection. IDx reads and sets the selection as a
' number, Add_Item and Fill_Combox append items, and Check_Validate flags an empty list text by
' turning the list red.
Imports System.Web.UI.WebControls

Public Class ESH_Combo
    Inherits System.Web.UI.UserControl
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Re-raises with the inner list as sender, so handlers receive the DropDownList rather than
    ''' this control.
    ''' </summary>
    Private Sub Combox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combox.SelectedIndexChanged

        RaiseEvent SelectedIndexChanged(sender, e)
    End Sub
    Protected Sub txt_TextChanged(sender As Object, e As EventArgs) Handles Combox.TextChanged

        RaiseEvent TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' The setter replaces the list that every other member of this control reads and writes.
    ''' </summary>
    Public Property Z_Combo() As DropDownList
        Get
            Return Combox
        End Get
        Set(ByVal value As DropDownList)
            Combox = value
        End Set


    End Property
    Public Property Width() As Unit
        Get
            Return Combox.Width
        End Get
        Set(ByVal value As Unit)
            Combox.Width = value

        End Set
    End Property
    Public Property Height() As Unit
        Get
            Return Combox.Height
        End Get
        Set(ByVal value As Unit)
            Combox.Height = value
        End Set
    End Property
    Public Property Enabled() As Boolean
        Get
            Return Combox.Enabled
        End Get
        Set(ByVal value As Boolean)
            Combox.Enabled = value
        End Set
    End Property
    Public Property Text() As String
        Get
            Return Combox.Text

        End Get
        Set(ByVal value As String)
            Combox.Text = value
        End Set
    End Property
    Public Function Check_Validate() As Boolean
        ' Resets to white first so a list marked red by an earlier failed check clears once it has
        ' text.
        Combox.BackColor = Drawing.Color.White
        Check_Validate = False
        If Combox.Text <> "" Then
            Return True
        End If
        Combox.BackColor = Drawing.Color.Red
        Return False
    End Function
    Public Sub Fill_Combox(ByVal Select_SQL As String)

        Dim DataSet As DataTable = New DataTable("DTName")


        Try

            ' Each row becomes one item: column 1 is the shown text and column 0 the value.
            For i = 0 To DataSet.Rows.Count - 1
                Dim Item As ListItem = New ListItem(DataSet.Rows(i).Item(1), DataSet.Rows(i).Item(0))
                Combox.Items.Add(Item)

            Next

        Catch ex As Exception

        End Try

    End Sub
    Public Property IDx() As Long
        Get
            ' Val turns an empty or non-numeric value into 0, e.g. "" gives 0 and "42" gives 42.
            Return Val(Combox.SelectedValue)
        End Get
        Set(ByVal value As Long)
            ' Zero selects the first item rather than searching for a value of "0"; any other
            ' number is matched as text, e.g. 42 selects the item valued "42".
            If value = 0 Then
                Combox.SelectedIndex = 0
            Else
                Combox.SelectedValue = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' اضافه کردن به کمبرو
    ''' </summary>
    Public Sub Add_Item(ByVal Text As String, ByVal Value As Long)
        Dim Item As ListItem = New ListItem(Text, Value)
        Combox.Items.Add(Item)
    End Sub
    Public Property AutoPostBack() As Boolean
        Get
            Return Z_Combo.AutoPostBack
        End Get
        Set(ByVal Value As Boolean)
            Z_Combo.AutoPostBack = Value
        End Set
    End Property
End Class
