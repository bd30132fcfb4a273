''' <summary>
''' User control with an empty load handler.
''' </summary>
Public Class Slider1
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
