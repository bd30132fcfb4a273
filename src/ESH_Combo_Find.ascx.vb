' Fills an HTML select from a DataTable, shows a placeholder through its data-placeholder
' attribute for client-side script, and reads or sets the selection as a number.
Imports System.Web.UI.WebControls

Public Class ESH_Combo_Find
    Inherits System.Web.UI.UserControl
    Enum Noe_ESH
        S_Shobe = 10

    End Enum

    Public Sub Fill_Combox(ByVal DataSet As DataTable)

        Try

            For i = 0 To DataSet.Rows.Count - 1
                Dim Item As ListItem = New ListItem(DataSet.Rows(i).Item(1), DataSet.Rows(i).Item(0))
                Combox.Items.Add(Item)

            Next

        Catch ex As Exception

        End Try

    End Sub
    Public Property Caption() As String
        Get
            Return Combox.Attributes("data-placeholder")
        End Get
        Set(ByVal value As String)
            Combox.Attributes("data-placeholder") = value
        End Set
    End Property
    Public Property IDx() As Long
        Get
            ' Reads the item at SelectedIndex, so a non-numeric value yields 0 via Val.
            Return Val(Combox.Items(Combox.SelectedIndex).Value)
        End Get
        Set(ByVal value As Long)
            ' Zero picks the first option; other numbers set the select's value as text.
            If value = 0 Then
                Combox.SelectedIndex = 0
            Else
                Combox.Value = value
            End If
        End Set
    End Property

    Private _Noe_SH As Noe_ESH
    Public Property Noe_SH() As Noe_ESH
        Get
            Return _Noe_SH
        End Get
        Set(ByVal value As Noe_ESH)
            _Noe_SH = value
        End Set
    End Property

    Public Function Check_Validate() As Boolean
        ' Clears any earlier red mark before checking whether an option value is set.
        Combox.Style("background-color") = "white"
        Check_Validate = False
        If Combox.Value <> "" Then
            Return True
        End If
        Combox.Style("background-color") = "red"
        Return False
    End Function
End Class
