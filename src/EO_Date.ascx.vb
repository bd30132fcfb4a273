''' <summary>
''' Wraps a year text box whose setter accepts only 10-character values; an empty value, Nothing or
''' any other length leaves the current text unchanged, while the getter returns the text as is.
''' </summary>
Public Class EO_Date
    Inherits System.Web.UI.UserControl
    Public Property Text() As String
        Get
            Return txtSal.Text
        End Get
        Set(ByVal value As String)

            If value <> Nothing Then
                If value.Length = 10 Then
                    txtSal.Text = value
                End If
            End If
        End Set
    End Property
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
